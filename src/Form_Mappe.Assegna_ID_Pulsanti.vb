' Part of the map form that drives peripheral addressing over the serial port, opens and closes
' the panels for actions, peripheral lists, label editing and security codes, and forwards many
' button clicks to form routines. Assegna_ID_Periferica runs once per tick of
' Timer_Assegna_ID_Periferiche: it sends one addressing frame, then either stops the scan and
' restores the controls, or re-arms the timer for another try. Sostituisci_ID_elenco renumbers a
' whole group of database rows and then reloads the grid. The label grid handlers share
' Intestazione_passa and the modifica_etichette flag, and they detach their own events while they
' write to a control so the write does not fire them again.
Imports System.IO.Ports.SerialPort
Imports System.IO
Imports MTGCComboBox
Imports System.Windows.Forms.DataGridViewContentAlignment
Imports System.ComponentModel

Partial Public Class Form_Mappe
    Inherits Form

    ''' <summary>
    ''' Bold font for selected cells in label-edit mode, created on the first paint that needs it
    ''' and then reused on every later paint.
    ''' </summary>
    Private Font_cella_grassetto As Font
    ''' <summary>
    ''' Regular font for unselected cells in label-edit mode, created once on first use in the same
    ''' way as the bold one.
    ''' </summary>
    Private Font_cella_normale As Font

    ''' <summary>
    ''' Called again on each timer tick until it stops itself: it sends one frame and then stops the
    ''' scan if the user asked to stop or presenza_periferica reports the new number, and otherwise
    ''' re-enables the timer. Any runtime error shows its text and jumps to fine, so the port is
    ''' closed on every exit path.
    ''' </summary>
    Private Sub Assegna_ID_Periferica()
        '*******************************************************************************
        ' lettura autoindirizzamento periferiche senza ID assegnato presenti sul nodo 
        On Error GoTo Errore
        ' The buffer has 101 bytes, but only the first 6 are filled and written.
        Dim Message(0 To 100) As Byte
        ' Goes up by 10 per attempt; with a start of 0, the tenth attempt makes it exactly 100,
        ' which sets the stop flag further down.
        valore = valore + 10
        Dim lrc As Byte
        ' The port is opened here for this one exchange and closed again at fine.
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        lrc = 0
        ' Frame: target node, two fixed bytes 6 and 120, a 0, the new address, then a check byte.
        Message(0) = Nodo_selezionato
        Message(1) = 6
        Message(2) = 120
        Message(3) = 0
        ' The number to give the peripheral comes from the current Periferiche_row.
        Message(4) = Periferiche_row("Numero")       'Nuovo indirizzo da assegnare alla periferica
        ' The check byte is the XOR of bytes 0 to 4. Example: node 1 and address 5 give 1 xor 6 =
        ' 7, 7 xor 120 = 127, 127 xor 0 = 127, 127 xor 5 = 122.
        For i As Integer = 0 To 4
            lrc = CInt(lrc) Xor CInt(Message(i))
        Next
        Message(5) = lrc
        ' Clears any bytes left from earlier exchanges before the frame is sent.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Message, 0, 6)
        ' The stop branch is taken when the user pressed Stop_scansione or when the attempt
        ' counter reached 100 on an earlier tick.
        If stop_scansione_periferiche = True Then
            ' Shows the number padded to three digits, for example 7 becomes "007".
            Label_periferica_test.Text = Microsoft.VisualBasic.Strings.Format(Periferiche_row("Numero"), "000")
            ' The image file is built from the Resources folder under the current directory, the
            ' type's image name and "ON.png".
            Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & Immag_Periferiche(Periferiche_row("Tipo")) & "ON.png")
            Timer_Assegna_ID_Periferiche.Enabled = False
            Stop_scansione.Visible = False
            Barra_scan.Visible = False
            Stop_scansione.Visible = False
            Group_comand.Enabled = True
            Ricevi_invia_periferiche.Enabled = True
            Chiudi_pannello_periferica.Enabled = True
        Else
            ' The peripheral answered at its new number, so the timer is stopped, the scan
            ' controls are hidden and the command controls are enabled again before the icons are
            ' updated.
            If presenza_periferica(Nodo_selezionato, Periferiche_row("Numero")) = True Then
                Timer_Assegna_ID_Periferiche.Enabled = False
                Stop_scansione.Visible = False
                Barra_scan.Visible = False
                Stop_scansione.Visible = False
                Group_comand.Enabled = True
                Ricevi_invia_periferiche.Enabled = True
                Chiudi_pannello_periferica.Enabled = True
                '****************************************************************
                'inserimento delle periferiche agganciate e con allarme aperto 
                Dim accum As String = ""
                Dim quantita As Integer
                Dim primario As Integer
                Dim Immagine1 As String = "ON.png"
                Dim letto_periferica As String
                Dim Valore_tipo As String
                Dim Tipo_sotto_periferica1 As String
                ' Periferica_principale maps the row's type to a name that Indirizzi_impiegati and
                ' Tipo_sotto_periferica then use.
                Valore_tipo = Periferica_principale(Periferiche_row("Tipo"))
                If Valore_tipo = "" Then
                    accum = "Verifica tipo Periferica non esiste in elenco !!!"
                Else
                    If Valore_tipo = Periferica_principale(Periferiche_row("Tipo")) Then
                        'se è gia presente l'elenco periferiche collegate l'indirizzo non è vuoto o sconosciuto
                        quantita = Indirizzi_impiegati(Valore_tipo)
                        ' The icons are named "Icona" plus a number counted up from the row's
                        ' ID_Periferiche. Example: primario 12 with quantita 3 updates Icona12,
                        ' Icona13 and Icona14.
                        primario = Periferiche_row.ID_Periferiche
                        For I = 1 To quantita
                            Tipo_sotto_periferica1 = Tipo_sotto_periferica(Valore_tipo, I)
                            ' The first address shows the image of the main type, and each later
                            ' one shows the image of its own sub-type.
                            If I = 1 Then
                                Me.Controls("Icona" & Microsoft.VisualBasic.Strings.Format(primario, "")).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & Immag_Periferiche(Periferiche_row("Tipo")) & Immagine1)
                            Else
                                letto_periferica = Tipo_sotto_periferica1
                                ' Stops at the first icon number that has no matching control on
                                ' the form, so addresses beyond the drawn icons are skipped.
                                If IsNothing(Me.Controls("Icona" & Microsoft.VisualBasic.Strings.Format(primario + (I - 1), ""))) Then
                                    Exit For
                                Else
                                    Me.Controls("Icona" & Microsoft.VisualBasic.Strings.Format(primario + (I - 1), "")).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & Immag_Periferiche(letto_periferica) & Immagine1)
                                End If
                            End If
                        Next
                    Else

                        Me.Controls("Icona" & Microsoft.VisualBasic.Strings.Format(Periferiche_row.ID_Periferiche, "")).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & Immag_Periferiche(Periferiche_row("Tipo")) & Immagine1)

                    End If
                    ' The detail picture always shows the main type's ON image, even for a
                    ' multi-address peripheral.
                    Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & Immag_Periferiche(Periferiche_row("Tipo")) & Immagine1)
                    '****************************************************************
                    If accum <> "" Then MsgBox(accum)
                End If

            Else
                ' No answer yet: at the 100 mark the stop flag is set, so the re-armed timer's
                ' next tick takes the stop branch and disables itself.
                If valore = 100 Then
                    stop_scansione_periferiche = True

                End If
                ' Re-arming the timer schedules the next attempt; the port is still closed at fine
                ' in the meantime.
                Timer_Assegna_ID_Periferiche.Enabled = True
            End If
        End If
fine:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Only sets the flag and hides the button; the scan actually ends on the next timer tick, when
    ''' Assegna_ID_Periferica sees the flag.
    ''' </summary>
    Private Sub Stop_scansione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stop_scansione.Click
        On Error GoTo Errore
        stop_scansione_periferiche = True
        Stop_scansione.Visible = False
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Each action button passes its own number minus one, so Button_AZ1 to Button_AZ10 select
    ''' positions 0 to 9 in Posiziona_edit_azione.
    ''' </summary>
    Private Sub Button_AZ1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ1.Click

        Posiziona_edit_azione(0)

    End Sub
    Private Sub Button_AZ2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ2.Click
        Posiziona_edit_azione(1)
    End Sub
    Private Sub Button_AZ3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ3.Click
        Posiziona_edit_azione(2)
    End Sub
    Private Sub Button_AZ4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ4.Click
        Posiziona_edit_azione(3)
    End Sub
    Private Sub Button_AZ5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ5.Click
        Posiziona_edit_azione(4)
    End Sub

    Private Sub Button_AZ6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ6.Click
        Posiziona_edit_azione(5)
    End Sub

    Private Sub Button_AZ7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ7.Click
        Posiziona_edit_azione(6)
    End Sub

    Private Sub Button_AZ8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ8.Click
        Posiziona_edit_azione(7)
    End Sub

    Private Sub Button_AZ9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ9.Click
        Posiziona_edit_azione(8)
    End Sub

    Private Sub Button_AZ10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_AZ10.Click
        Posiziona_edit_azione(9)
    End Sub
    Private Sub Sal_Elim_Azione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sal_Elim_Azione.Click
        Salva_Elimina_Azione()
    End Sub
    Private Sub Modifica_Elim_Azione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifica_Elim_Azione.Click

        Modulo_Azioni_Modifica()

    End Sub

    ''' <summary>
    ''' Closes the action insert panel with its guide lines and enables Esci again;
    ''' Button_inserisci_nuove_Click disables Esci.
    ''' </summary>
    Private Sub Chiudi_azioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi_azioni.Click
        LineaOR.Visible = False
        LineaVER.Visible = False
        GroupBox_Inserisci_Azioni.Visible = False
        Esci.Enabled = True
    End Sub


    Private Sub Chiudi_elenco_perif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi_elenco_perif.Click
        Pulisci_schermo("Elenco-chiude")
    End Sub


    Private Sub Button_com_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_com.Click

        Prepara_Rotolo_Seriali(seriale_setup, True)

    End Sub

    Private Sub Button_test_master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_test_master.Click
        Verifica_Connessione("Master", "Test")
    End Sub

    Private Sub Button_test_nodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_test_nodo.Click
        Verifica_Connessione("Nodo", "Test")
    End Sub

    ''' <summary>
    ''' With no test chosen yet and the form online, the connection label in Serial_temp(1) decides
    ''' whether a master or a node test runs, and Tasto_conn records the choice. After that, each
    ''' click repeats the same test without reading Serial_temp again.
    ''' </summary>
    Private Sub Button_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_test.Click
        If Tasto_conn = "" And stati_off_line = False Then
            If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                Tasto_conn = "Test-Master"
                Verifica_Connessione("Master", "Test")
            End If
            If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                Tasto_conn = "Test-Nodo"
                Verifica_Connessione("Nodo", "Test")
            End If
        Else
            If Tasto_conn = "Test-Master" Then Verifica_Connessione("Master", "Test")
            If Tasto_conn = "Test-Nodo" Then Verifica_Connessione("Nodo", "Test")
        End If


    End Sub

    Private Sub Button_Elimina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Elimina.Click

        Elimina_Periferiche()

    End Sub

    Private Sub Rileva_Periferiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rileva_Periferiche.Click

        Azioni_avanzate_ID("SCAN-ID")

    End Sub


    Private Sub Rileva_Periferiche_tipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rileva_Periferiche_tipo.Click

        Azioni_avanzate_ID("SCANTIPO-ID")

    End Sub

    Private Sub Cambia_ID_Periferica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cambia_ID_Periferica.Click

        Azioni_avanzate_ID("CAMBIO-IDHDW")

    End Sub

    Private Sub Reset_ID_Periferica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_ID_Periferica.Click

        Azioni_avanzate_ID("RESET-ID")

    End Sub
    Private Sub Sostituisci_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sostituisci_ID.Click

        Azioni_avanzate_ID("RESET-CAMBIOID")

    End Sub
    Private Sub Cambia_ID_elenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cambia_ID_elenco.Click
        Sostituisci_ID_elenco(0)
    End Sub
    ''' <summary>
    ''' A Valore of 0 or above 149 makes the user type the new first ID; a value from 1 to 149 is
    ''' used as it is. An empty input or "0" leaves the method with nothing changed.
    ''' </summary>
    Private Sub Sostituisci_ID_elenco(ByVal Valore As Integer)
        On Error GoTo Errore
        ID_NODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
        Dim accum As Object
        If Valore = 0 Or Valore > 149 Then
            accum = InputBox("Inserisci Nuovo ID Primario ", "Sostituisci ID Periferica nel Database ", "")
            If IsDBNull(accum) Or accum = "" Or accum = "0" Then Exit Sub
        Else
            accum = Val(Valore)
        End If
        ' The number of addresses the type uses sets how wide the block of new IDs must be.
        Dim quantita_sotto_periferiche As Integer = Indirizzi_impiegati(Periferiche_row("Tipo"))
        Dim riga As DataTable
        Dim row_Perif As DatiDataSet.PerifericheRow
        Dim var As Integer?
        ' Counts rows on this node that already use any ID in the new block. Example: new ID 20
        ' with 4 addresses checks 20 to 23, and any hit stops the change.
        var = PerifericheTableAdapter.Num_Libera_cambio_ID_Query(ID_NODO, Microsoft.VisualBasic.Strings.Format(accum, ""), Microsoft.VisualBasic.Strings.Format(accum, "") + (quantita_sotto_periferiche - 1))
        If var > 0 Then
            MessaggioComunicazione("Numero ID esistente in ELENCO", True, True, 2000)
        Else
            ' Loads every row of the group, which is the rows on this node that share the current
            ' row's Attuatore value.
            riga = PerifericheTableAdapter.Periferica_Gruppo_delete(ID_NODO, Periferiche_row("Attuatore"))
            If riga.Rows.Count > 0 Then
                ' Rows are numbered in order from the new first ID; since accum is an Object
                ' holding text or a number, accum + K adds as numbers. Example: "20" gives 20, 21,
                ' 22. Attuatore is set to the new first ID for the whole group, and the stored
                ' serial is cleared.
                For K = 0 To riga.Rows.Count - 1
                    row_Perif = Me.DatiDataSet.Periferiche.FindByID_Periferiche(riga.Rows(K).Item("ID_Periferiche"))
                    row_Perif("Numero") = accum + K
                    row_Perif("Attuatore") = accum
                    row_Perif("Seriale") = DBNull.Value
                    ' Updates the on-map number label of each renumbered icon so the map matches
                    ' the new IDs without waiting for a reload.
                    Me.Controls("Et_Num" & Microsoft.VisualBasic.Strings.Format(riga.Rows(K).Item("ID_Periferiche"), "")).Text = (accum + K).ToString
                Next
                ' Validate commits any pending edit first; Update writes the changed rows before
                ' Fill reloads the table, so the reload cannot drop the new numbers.
                Me.Validate()
                PerifericheTableAdapter.Update(Me.DatiDataSet.Periferiche)
                PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)
                Lista_Comandi.DataSource = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO)
                Pulisci_schermo("Load")
            End If
        End If
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub


    ''' <summary>
    ''' Switches to off-line mode: the port is closed, the connection state is reset and both test
    ''' buttons are enabled again. If the form is already off-line, only the screen is cleared.
    ''' </summary>
    Private Sub Immagine_nodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Immagine_nodo.Click
        On Error GoTo Errore
        Pulisci_schermo("Load")
        If stati_off_line Then
        Else
            If porta_rs232.IsOpen Then porta_rs232.Close()
            Label_ID_nodo.Text = "---"
            Immagine_nodo.Image = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory() & "/Resources/" & "connessioneoff.gif")
            Button_com.Visible = False
            seriale_setup.Visible = False
            ' Clearing Serial_temp and Tasto_conn makes Button_test_Click choose the test kind
            ' again on its next use.
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            Tasto_conn = ""
            stati_off_line = True
            Button_test_master.Enabled = True
            Button_test_nodo.Enabled = True
            Button_test_nodo.BackColor = Color.Teal
            Button_test_master.BackColor = Color.CornflowerBlue
        End If
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Opens the list of peripherals already placed on this node: the query result is bound through
    ''' Posizione to Lista_Comandi, and the type list is hidden in its place.
    ''' </summary>
    Private Sub Elenco_modifica()
        On Error GoTo Errore
        ' Binding through Posizione rather than straight to the grid means the grid follows that
        ' binding source's current position.
        Posizione.DataSource = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO)
        Lista_Comandi.DataSource = Posizione
        GroupBox_periferiche_elenco.Location = New Point(700, 58)
        GroupBox_periferiche_elenco.Text = "Elenco Periferiche inserite"
        Pulisci_schermo("Elenco-apri")
        Lista_Periferiche.Visible = False
        Lista_Comandi.Location = New Point(23, 34)
        Lista_Comandi.Visible = True
        Lista_Comandi.Focus()
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub Button_elenco_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_elenco.Click
        Elenco_modifica()
    End Sub

    Private Sub Lista_Periferiche_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Lista_Periferiche.MouseClick
        Inserisci_icone()
    End Sub


    ''' <summary>
    ''' Opens the same group box with the type list instead of the placed-peripherals list. The list
    ''' button and Esci stay disabled while a type is being picked.
    ''' </summary>
    Private Sub Button_inserisci_nuove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_inserisci_nuove.Click
        On Error GoTo Errore
        GroupBox_periferiche_elenco.Location = New Point(700, 58)
        GroupBox_periferiche_elenco.Text = "Tipo Periferiche da inserire"
        Pulisci_schermo("Elenco-apri")
        Lista_Comandi.Visible = False
        Lista_Periferiche.Location = New Point(23, 34)
        Lista_Periferiche.Visible = True
        Lista_Periferiche.Focus()
        Button_elenco.Enabled = False
        Esci.Enabled = False
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Edit mode is turned on only when the grid has rows; the flag set here changes how
    ''' Lista_Comandi_CellPainting styles cells and which columns it lets the user change.
    ''' </summary>
    Private Sub Button_modifica_etichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_modifica_etichette.Click
        If Lista_Comandi.RowCount > 0 Then
            Lista_Comandi.ReadOnly = False ' permette modifica
            modifica_etichette = True
            Button_salva_etichette.Visible = True
        End If
    End Sub

    Private Sub Lista_Comandi_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Lista_Comandi.CellPainting
        On Error GoTo Errore
        ' A column or row index of -1 means a header cell, which is painted with its default
        ' style.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
        If modifica_etichette Then
            ' While labels are being edited, only Descrizione stays editable on the current row,
            ' and Tipo and Numero are locked.
            Lista_Comandi.CurrentRow.Cells("Tipo").ReadOnly = True
            Lista_Comandi.CurrentRow.Cells("Numero").ReadOnly = True
            Lista_Comandi.CurrentRow.Cells("Descrizione").ReadOnly = False
            If Lista_Comandi(e.ColumnIndex, e.RowIndex).Selected Then
                If Font_cella_grassetto Is Nothing Then Font_cella_grassetto = New Font(Me.Font, FontStyle.Bold)
                e.CellStyle.Font = Font_cella_grassetto ' evidenziazione in grassetto
                e.CellStyle.SelectionBackColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.White
            Else
                If Font_cella_normale Is Nothing Then Font_cella_normale = New Font(Me.Font, FontStyle.Regular)
                e.CellStyle.Font = Font_cella_normale
            End If
        Else
            ' Outside edit mode, a description that starts with "ID" is painted in red; DBNull
            ' descriptions are skipped so Mid$ is not run on them.
            If Not IsDBNull(Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value) Then
                If Mid$(Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value, 1, 2) = "ID" Then
                    e.CellStyle.ForeColor = Color.Red
                End If
            End If
        End If

fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' The handler detaches itself while it runs, because writing the cell's Value below would
    ''' raise this same event again.
    ''' </summary>
    Private Sub Lista_Comandi_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Lista_Comandi.CellValueChanged
        On Error GoTo Errore
        RemoveHandler Lista_Comandi.CellValueChanged, AddressOf Lista_Comandi_CellValueChanged
        If Lista_Comandi.Columns(e.ColumnIndex).Name = "Descrizione" Then
            ' An empty or DBNull description puts back the text saved by
            ' Lista_Comandi_CurrentCellChanged when the cell became current.
            If IsDBNull(Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value) OrElse Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value = "" Then
                Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value = Intestazione_passa
            Else
                ' Descriptions are cut to 16 characters, and the cut text also becomes the new
                ' value to restore. Example: "Ingresso principale" (19 characters) becomes
                ' "Ingresso princip".
                If Len(Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value) > 16 Then
                    Intestazione_passa = Mid$(Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value, 1, 16)
                    Lista_Comandi.Rows(e.RowIndex).Cells("Descrizione").Value = Intestazione_passa
                End If
            End If
        End If
        AddHandler Lista_Comandi.CellValueChanged, AddressOf Lista_Comandi_CellValueChanged
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Saves the current row's description, or an empty string for DBNull, so that
    ''' Lista_Comandi_CellValueChanged can put it back if the user clears the cell.
    ''' </summary>
    Private Sub Lista_Comandi_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Lista_Comandi.CurrentCellChanged
        On Error GoTo Errore
        If Lista_Comandi.CurrentRow Is Nothing Then Exit Sub
        RemoveHandler Lista_Comandi.CellValueChanged, AddressOf Lista_Comandi_CellValueChanged
        If IsDBNull(Lista_Comandi.CurrentRow.Cells("Descrizione").Value) = False Then
            Intestazione_passa = Lista_Comandi.CurrentRow.Cells("Descrizione").Value
        Else
            Intestazione_passa = ""
        End If
        AddHandler Lista_Comandi.CellValueChanged, AddressOf Lista_Comandi_CellValueChanged
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub Button_salva_etichette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_salva_etichette.Click
        Salva()
    End Sub

    Private Sub ParametriSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSW.Click
        Form_info.ShowDialog()
    End Sub

    Private Sub Button_riduci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_riduci.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False

    End Sub

    ''' <summary>
    ''' A click on the key icon while the security panel is open closes it, first ending any label
    ''' edit that is in progress. Otherwise the panel is set up for the control unit type shown in
    ''' Centrale_tipo.
    ''' </summary>
    Private Sub PictureBox_chiave_sic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox_chiave_sic.Click
        On Error GoTo Errore
        If Panel_tecnico_sic.Visible Then
            If modifica_etichette_sicurezza Then Prepara_modifica_etichette(False)
            Panel_tecnico_sic.Visible = False
            Exit Sub
        End If
        TextBox_pwb.Visible = False
        ComboBox_utente_sic.Visible = False
        Label_cambio_code.Visible = False
        Dim code As Integer
        ' ELIOS, NET8/32, PREGIO, ETR100, VILLEGGIO and NET5 offer 16 user slots, and the code
        ' fields appear only during a master test. AKITA08 offers 4 slots and shows the SMS
        ' controls. Any other type leaves without opening the panel.
        Select Case Centrale_tipo.Text
            Case "ELIOS", "NET8/32" 'gestisce il cambio codice allarme
                Label_invio_sms.Visible = False
                Button_invio_sms.Visible = False
                ComboBox_Sms.Visible = False
                code = 16
                If Tasto_conn = "Test-Master" Then
                    TextBox_pwb.Visible = True
                    ComboBox_utente_sic.Visible = True
                    Label_cambio_code.Visible = True
                End If
            Case "AKITA08"
                Label_invio_sms.Visible = True
                Button_invio_sms.Visible = True
                ComboBox_Sms.Visible = True
                code = 4
            Case "PREGIO", "ETR100", "VILLEGGIO", "NET5"
                Label_invio_sms.Visible = False
                Button_invio_sms.Visible = False
                ComboBox_Sms.Visible = False
                code = 16
                If Tasto_conn = "Test-Master" Then
                    TextBox_pwb.Visible = True
                    ComboBox_utente_sic.Visible = True
                    Label_cambio_code.Visible = True
                End If
            Case Else
                Exit Sub
        End Select
        ComboBox_utente_sic.Items.Clear()
        ' The user list holds the slot numbers from 1 to code, so 16 or 4 entries.
        For I = 1 To code
            ComboBox_utente_sic.Items.Add(Microsoft.VisualBasic.Strings.Format(I, ""))
        Next
        TextBox_pwb.Text = ""
        TextBox_pwb.Focus()
        ' The selection is cleared with the handler detached, because a selection change sends the
        ' code-change command.
        RemoveHandler ComboBox_utente_sic.SelectedIndexChanged, AddressOf ComboBox_utente_sic_SelectedIndexChanged
        ComboBox_utente_sic.SelectedIndex = -1
        AddHandler ComboBox_utente_sic.SelectedIndexChanged, AddressOf ComboBox_utente_sic_SelectedIndexChanged
        Panel_tecnico_sic.Visible = True
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub TextBox_pwb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_pwb.KeyPress
        On Error GoTo Errore
        Dim N As Short
        N = Asc(e.KeyChar)
        ' Only digits (codes 48 to 57), backspace (8) and code 24 get through unchanged. Any other
        ' key is replaced by character code 0 and a warning is shown.
        If N < 48 Or N > 57 Then
            If Not N = 24 And Not N = 8 Then
                N = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True, 2000)
            End If
        End If
        e.KeyChar = Chr(N)
fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    Private Sub ComboBox_utente_sic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_utente_sic.SelectedIndexChanged

        ' Choosing a user slot sends the code in TextBox_pwb as a new code for that slot.
        Esegui_Azione_Secca(ComboBox_utente_sic.SelectedItem, TextBox_pwb.Text, "CAMBIO-CODICE") 'invia il comando temporizzato per inserire un nuovo codice
        ' The password box is cleared with TextChanged detached so that clearing it does not show
        ' the six-digit warning.
        RemoveHandler TextBox_pwb.TextChanged, AddressOf TextBox_pwb_TextChanged
        TextBox_pwb.Text = ""
        AddHandler TextBox_pwb.TextChanged, AddressOf TextBox_pwb_TextChanged
        TextBox_pwb.Visible = False
        ComboBox_utente_sic.Visible = False

    End Sub

    Private Sub TextBox_pwb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_pwb.TextChanged
        ' The user list is enabled only once six or more characters have been typed. Example: with
        ' five digits it stays disabled and the warning is shown.
        If Len(TextBox_pwb.Text) < 6 Then
            ComboBox_utente_sic.Enabled = False
            MessaggioComunicazione("Attenzione inserisci 6 cifre!", False, True, 2000)
        Else
            ComboBox_utente_sic.Enabled = True
        End If
    End Sub

    Private Sub PictureBox_invio_sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only message numbers 1 to 21 are sent; Val gives 0 for an empty or non-numeric
        ' selection. Example: "22" is rejected, while "3" is sent.
        If Val(ComboBox_Sms.SelectedItem) = 0 Or Val(ComboBox_Sms.SelectedItem) > 21 Then
            MessaggioComunicazione("Inserisci il n° Mex corretto !", False, True, 2000)
        Else
            Esegui_Azione_Secca(10, ComboBox_Sms.SelectedItem, "INVIA-SMS") 'invio SMS prememorizzato
        End If
    End Sub


End Class
