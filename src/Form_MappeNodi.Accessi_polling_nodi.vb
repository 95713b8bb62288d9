' Handles part of the node map form: editing and saving weekly access time profiles, reading node
' states over the serial port, placing node icons with their captions, and picking an icon image
' path for a node. A profile is changed in two steps: the modify button sets Salva_orari_prof to
' "Modifica", then the save button asks for confirmation, copies the day fields into the selected
' Orario_Accessi row, writes it to the database and rebuilds the profile combo. Polling_Nodi
' resets the shared Stato_Nodi, Allarme_Nodi and Nodi_allarmati arrays, fills Stato_Nodi from five
' serial replies unless stati_off_line is already set, and then calls Nodi_allarm. Polling_Nodi
' takes its node count from tabella_nodi, which Carica_etichette_nodi loads from NodoTableAdapter.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.IO
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the chosen profile into the form by passing the selected item's Col2 to
    ''' Caricamento_Maschera_Orari with an empty mode string, while Salva_accessi passes "Load" for
    ''' the same call.
    ''' </summary>
    Private Sub Orario_accessi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Orario_accessi.SelectedIndexChanged
        On Error GoTo errore
        ' The handler is detached while the form is loaded, so a selection change raised during
        ' the load cannot re-enter this method.
        RemoveHandler Orario_accessi.SelectedIndexChanged, New System.EventHandler(AddressOf Orario_accessi_SelectedIndexChanged)

        Call Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "")

        AddHandler Orario_accessi.SelectedIndexChanged, New System.EventHandler(AddressOf Orario_accessi_SelectedIndexChanged)
canc:
        Exit Sub
errore:
        ' The error path must also re-attach the handler; otherwise the combo would stop loading
        ' profiles after the first failure.
        AddHandler Orario_accessi.SelectedIndexChanged, New System.EventHandler(AddressOf Orario_accessi_SelectedIndexChanged)
        MsgBox(Err.Description)
        Resume canc
    End Sub
    ''' <summary>
    ''' Saves the edited profile only when Salva_orari_prof is "Modifica" and the user answers Yes.
    ''' In every other case it just reloads the selected profile in "Load" mode and sets the state
    ''' back to "Originale". Any error, such as no selection or an unparsable time, shows its
    ''' message and skips all later steps, including the reset of the state.
    ''' </summary>
    Private Sub Salva_accessi()
        On Error GoTo errore
        Dim Messaggio As String
        Dim Stile As Integer
        Dim indice_sel As Integer
        ' A state other than "Modifica" skips the dialog and the save completely and goes straight
        ' to the reload below.
        Select Case Salva_orari_prof
            Case "Modifica"
                Messaggio = "Vuoi salvare le modifiche?"
                Stile = vbYesNo + vbQuestion
                ' MsgBox returns 7 for No and 6 for Yes. On No the edits are not written, but the
                ' reload after this block still shows the stored values again.
                Select Case MsgBox(Messaggio, Stile, "Decidi")
                    Case 7
                        Call MessaggioComunicazione("Allulato il salvataggio dei dati !", False, True)
                    Case 6

                        ' The index is kept before the combo is cleared and refilled below,
                        ' because clearing it loses the selection. The row is found by its
                        ' position in DatiDataSet.Orario_Accessi, so with no selection (-1) the
                        ' lookup raises an error and the save is skipped.
                        indice_sel = Orario_accessi.SelectedIndex
                        DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Etichetta") = Etichetta_profilo_accessi.Text
                        ' Each of the 28 day fields follows the same rule. Text of 4 or more
                        ' characters is converted with CDate, so "8:30" is stored as a time.
                        ' Shorter text, including an empty box, stores DBNull, so "830" is saved
                        ' as no time. Text of 4 or more characters that CDate cannot read raises
                        ' an error, and the fields after it in this sequence are not copied.
                        If Len(Lunedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_entrata") = CDate(Lunedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_entrata") = DBNull.Value
                        End If
                        If Len(Lunedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_pausa") = CDate(Lunedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_pausa") = DBNull.Value
                        End If
                        If Len(Lunedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_rientro") = CDate(Lunedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_rientro") = DBNull.Value
                        End If
                        If Len(Lunedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_uscita") = CDate(Lunedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Lunedi_uscita") = DBNull.Value
                        End If

                        If Len(Martedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_entrata") = CDate(Martedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_entrata") = DBNull.Value
                        End If
                        If Len(Martedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_pausa") = CDate(Martedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_pausa") = DBNull.Value
                        End If
                        If Len(Martedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_rientro") = CDate(Martedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_rientro") = DBNull.Value
                        End If
                        If Len(Martedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_uscita") = CDate(Martedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Martedi_uscita") = DBNull.Value
                        End If

                        If Len(Mercoledi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_entrata") = CDate(Mercoledi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_entrata") = DBNull.Value
                        End If
                        If Len(Mercoledi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_pausa") = CDate(Mercoledi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_pausa") = DBNull.Value
                        End If
                        If Len(Mercoledi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_rientro") = CDate(Mercoledi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_rientro") = DBNull.Value
                        End If
                        If Len(Mercoledi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_uscita") = CDate(Mercoledi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Mercoledi_uscita") = DBNull.Value
                        End If

                        If Len(Giovedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_entrata") = CDate(Giovedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_entrata") = DBNull.Value
                        End If
                        If Len(Giovedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_pausa") = CDate(Giovedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_pausa") = DBNull.Value
                        End If
                        If Len(Giovedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_rientro") = CDate(Giovedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_rientro") = DBNull.Value
                        End If
                        If Len(Giovedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_uscita") = CDate(Giovedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Giovedi_uscita") = DBNull.Value
                        End If

                        If Len(Venerdi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_entrata") = CDate(Venerdi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_entrata") = DBNull.Value
                        End If
                        If Len(Venerdi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_pausa") = CDate(Venerdi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_pausa") = DBNull.Value
                        End If
                        If Len(Venerdi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_rientro") = CDate(Venerdi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_rientro") = DBNull.Value
                        End If
                        If Len(Venerdi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_uscita") = CDate(Venerdi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Venerdi_uscita") = DBNull.Value
                        End If

                        If Len(Sabato_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_entrata") = CDate(Sabato_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_entrata") = DBNull.Value
                        End If
                        If Len(Sabato_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_pausa") = CDate(Sabato_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_pausa") = DBNull.Value
                        End If
                        If Len(Sabato_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_rientro") = CDate(Sabato_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_rientro") = DBNull.Value
                        End If
                        If Len(Sabato_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_uscita") = CDate(Sabato_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Sabato_uscita") = DBNull.Value
                        End If

                        If Len(Domenica_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_entrata") = CDate(Domenica_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_entrata") = DBNull.Value
                        End If
                        If Len(Domenica_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_pausa") = CDate(Domenica_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_pausa") = DBNull.Value
                        End If
                        If Len(Domenica_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_rientro") = CDate(Domenica_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_rientro") = DBNull.Value
                        End If
                        If Len(Domenica_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_uscita") = CDate(Domenica_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex).Item("Domenica_uscita") = DBNull.Value
                        End If

                        ' The order matters: EndEdit commits pending binding edits, Update writes
                        ' the changed rows to the database, and Fill reloads the table so the
                        ' DataSet matches what was stored.
                        Orario_Accessi_BindingSource.EndEdit()
                        Me.Validate()
                        Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)
                        Orario_AccessiTableAdapter.Fill(DatiDataSet.Orario_Accessi)
                        Orario_accessi.Text = ""
                        ' The combo is rebuilt in manual loading mode from a fresh GetData result
                        ' rather than from DatiDataSet.
                        Orario_accessi.Items.Clear()
                        Orario_accessi.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        ' The columns are listed as Etichetta first and ID_Orario_Accessi second;
                        ' the SelectedItem.Col2 passed to Caricamento_Maschera_Orari comes from
                        ' this list.
                        Orario_accessi.SourceDataString = New String(1) {"Etichetta", "ID_Orario_Accessi"}
                        Orario_accessi.SourceDataTable = Orario_AccessiTableAdapter.GetData()
                        ' The old selection is restored by position, so it points at the same
                        ' profile only if the reloaded rows keep their order.
                        Orario_accessi.SelectedIndex = indice_sel
                        ' Both flags are set to True only after a confirmed and completed save.
                        modifica_nodi_set = True
                        modifica_database = True
                        Call MessaggioComunicazione("Salvataggio dei dati !", False, True)
                End Select
        End Select
        ' This runs after every outcome of the Select blocks, so even a declined save leaves the
        ' form in "Load" mode with the stored profile shown.
        Call Abilitazione(False, "Load", "Orario")
        Call Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "Load")
        Salva_orari_prof = "Originale"

canc:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume canc
    End Sub
    ''' <summary>
    ''' Switches the profile panel into edit mode and sets Salva_orari_prof to "Modifica", which is
    ''' the only state in which Salva_accessi writes anything.
    ''' </summary>
    Private Sub Tasto_modifica_accessi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_modifica_accessi.Click
        On Error GoTo errore

        ' Without a selected profile the method shows a notice and leaves both the controls and
        ' the save state unchanged.
        If Orario_accessi.SelectedIndex = -1 Then
            Call MessaggioComunicazione(" Scegli un profilo orario da modificare !!!!! ", False, False)
            GoTo canc
        End If

        Call Abilitazione(False, "Modifica", "Orario")

        Salva_orari_prof = "Modifica"

canc:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume canc
    End Sub

    Private Sub Tasto_salva_accessi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_salva_accessi.Click

        Call Salva_accessi()
    End Sub

    Private Sub Immagine_nodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Immagine_nodo.Click
        Call ProceduraChiudiSeriale()
    End Sub
    ''' <summary>
    ''' Refreshes every node status byte from the serial bus, or marks them all unknown when the bus
    ''' cannot be reached, and then calls Nodi_allarm for rows 1 through tabella_nodi.Rows.Count. It
    ''' sets PollingStato and disables the import/export buttons and the command panel, but never
    ''' enables them again.
    ''' </summary>
    Private Sub Polling_Nodi()
        Dim Invio(100) As Byte
        Dim Indice1 As Integer
        Dim Indice2 As Integer
        Dim Stati_appoggio(249) As Byte

        PollingStato = True
        Button_Importa_file.Enabled = False
        Button_Esporta_file.Enabled = False
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False

        ' Every entry from 0 to 200 is preset to &HC0 and its four alarm slots are cleared. If the
        ' exchange fails or is skipped, these preset values are what Nodi_allarm sees.
        For Indice1 = 0 To 200
            Stato_Nodi(Indice1) = &HC0
            Allarme_Nodi(Indice1, 0) = 0
            Allarme_Nodi(Indice1, 1) = 0
            Allarme_Nodi(Indice1, 2) = 0
            Allarme_Nodi(Indice1, 3) = 0
        Next
        For Indice1 = 0 To 31
            Nodi_allarmati(Indice1) = 0
        Next
        ' Once stati_off_line is True, the serial exchange is skipped entirely, and only the
        ' success path below sets it back to False. So after one failed poll, later calls go
        ' straight to Nodi_allarm with the preset values.
        If Not stati_off_line Then
            On Error GoTo errore
            ' From this point any exception from Open or Write is handled at errore, which also
            ' treats the bus as off line.
            If Not porta_rs232.IsOpen Then porta_rs232.Open()
            ' A single zero byte goes out first. The exchange goes on only if presenza_rs232(3, 5)
            ' returns True and Var_instring then begins with 250 and 3.
            Invio(0) = 0
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Invio, 0, 1)
            If presenza_rs232(3, 5) Then
                If Var_instring(0) = 250 And Var_instring(1) = 3 Then
                    ' The statuses are read in five blocks, numbered 0 to 4 in Invio(4). Invio(1)
                    ' holds 5, and the same value sets how many bytes Write sends.
                    For Indice1 = 0 To 4
                        Invio(0) = &HFD
                        Invio(1) = 5
                        Invio(2) = &HFA
                        Invio(3) = 70
                        Invio(4) = CByte(Indice1)
                        Invio(5) = 10
                        ' The input buffer is emptied before each request, so Var_instring can
                        ' only hold bytes received after it.
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Invio, 0, Invio(1))
                        If presenza_rs232(53, 2) Then
                            For Indice2 = 0 To 49
                                ' Each reply's data starts at Var_instring(2), and block Indice1
                                ' fills slots Indice1*50 to Indice1*50+49. For example, block 2
                                ' puts Var_instring(2) into slot 100 and Var_instring(51) into
                                ' slot 149.
                                Stati_appoggio(Indice2 + Indice1 * 50) = Var_instring(Indice2 + 2)
                            Next Indice2
                        Else
                            ' If any block fails, Stati_appoggio is discarded. Stato_Nodi keeps
                            ' the &HC0 preset, so the result is all-or-nothing.
                            GoTo errore
                        End If
                    Next Indice1
                    ' Stato_Nodi is overwritten only after all five blocks arrive, covering 250
                    ' entries, while the preset above covers only 0 to 200.
                    For Indice1 = 0 To 249
                        Stato_Nodi(Indice1) = Stati_appoggio(Indice1)
                    Next
                    stati_off_line = False
                    If porta_rs232.IsOpen Then
                        porta_rs232.Close() ' chiudo la porta
                    End If
                Else
                    GoTo errore
                End If
            Else
                GoTo errore
            End If
        End If
        ' Error trapping is turned off before the success-path call, so an error inside
        ' Nodi_allarm there goes to the caller instead of marking the bus off line.
        On Error GoTo 0
        Call Nodi_allarm(1, tabella_nodi.Rows.Count)
        Exit Sub
' This label is reached through the GoTo statements and through the On Error set before the
' serial exchange, so an exception from Open or Write also runs it.
errore:
        If porta_rs232.IsOpen Then
            porta_rs232.Close() ' chiudo la porta
        End If
        stati_off_line = True
        Call Nodi_allarm(1, tabella_nodi.Rows.Count)
    End Sub
    ''' <summary>
    ''' Builds one disabled icon button and one caption label for each row of the Nodo table, laid
    ''' out 21 per row. It stops with a notice if there are more than 200 nodes. Slots run from 1 to
    ''' the row count, and slot i shows table row i-1.
    ''' </summary>
    Sub Carica_etichette_nodi()
        On Error GoTo errore
        Dim Assi_x As Integer
        Dim Assi_y As Integer
        Dim Convenzioni_x As Integer
        Dim Convenzioni_y As Integer
        Dim icona() As Button
        Dim etichetta() As Label
        Dim Indice As Integer

        ' The arrays are sized 202 so they can be indexed directly by the 1-based node number, up
        ' to the 200-node limit checked below.
        ReDim icona(201)
        ReDim etichetta(201)

        tabella_nodi = NodoTableAdapter.GetData
        ' The limit is checked before any control is created, so too many nodes adds nothing to
        ' the form.
        If tabella_nodi.Rows.Count > 200 Then
            Call MessaggioComunicazione("Hai superato il numero nodi Consentiti di 200 Unita ! Riprovare", True, True)
            GoTo canc
        End If
        For Indice = 1 To tabella_nodi.Rows.Count
            ' Turns the 1-based index into a column from 1 to 21 and a zero-based row. A remainder
            ' of 0 means the last column of the previous row. For example, 21 gives row 0, column
            ' 21, and 22 gives row 1, column 1.
            Convenzioni_y = Indice \ 21
            Convenzioni_x = Indice - Convenzioni_y * 21
            If Convenzioni_x = 0 Then
                Convenzioni_y -= 1
                Convenzioni_x = Indice - Convenzioni_y * 21
            End If
            ' Columns are 63 pixels apart, starting at x=23. Rows are 65 pixels apart, starting at
            ' y=40. For example, node 21 sits at (1283, 40) and node 22 at (23, 105).
            Assi_x = 23 * Convenzioni_x + 40 * (Convenzioni_x - 1)
            Assi_y = 10 + 35 * Convenzioni_y + 30 * (Convenzioni_y + 1)

            icona(Indice) = New System.Windows.Forms.Button()
            With icona(Indice)
                .Name = "Pictur_nodo" + Format(Indice, "")
                .Size = New Size(40, 40)
                .Location = New Point(Assi_x, Assi_y)
                .BackgroundImageLayout = ImageLayout.Stretch
                .BackColor = Color.Transparent
                .Enabled = False
                ' Only "Utente" and "Tecnico" nodes get an image here; a node of any other type
                ' gets a button with no background image. The files are loaded from the Resources
                ' folder under the current working directory, so a missing file raises an error
                ' that stops the loop at that node.
                If tabella_nodi.Rows(Indice - 1).Item("Tipo_Nodo").ToString = "Utente" Then
                    .BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/Nodo_grigio.jpg")
                End If
                If tabella_nodi.Rows(Indice - 1).Item("Tipo_Nodo").ToString = "Tecnico" Then
                    .BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/Tecnico_grigio.jpg")
                End If
            End With
            ' Every icon shares the Pictur_nodo_Click handler; the button's Name carries the node
            ' number.
            AddHandler icona(Indice).Click, New EventHandler(AddressOf Pictur_nodo_Click)
            Me.Controls.Add(icona(Indice))

            etichetta(Indice) = New System.Windows.Forms.Label()
            With etichetta(Indice)
                .Name = "Etichetta_nodo" + Format(Indice, "")
                .Size = New Size(70, 20)
                .TextAlign = ContentAlignment.BottomCenter
                .Font = New Font("Century Gothic", 7, FontStyle.Regular)
                .ForeColor = Color.DarkSlateBlue
                .Text = tabella_nodi.Rows(Indice - 1).Item("Descrizione").ToString
                .BackColor = Color.Transparent
                ' The 70-pixel label is centred under the 40-pixel icon by moving it (70-40)/2 =
                ' 15 pixels left, and it sits 40 pixels below the icon's top edge, just under the
                ' icon.
                .Location = New Point(Assi_x - (etichetta(Indice).Width - icona(Indice).Width) / 2, Assi_y + 40)
            End With
            Me.Controls.Add(etichetta(Indice))
        Next
canc:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume canc
    End Sub
    ''' <summary>
    ''' Returns a resource path for a node's icon, in the same relative form that
    ''' Carica_etichette_nodi joins to Directory.GetCurrentDirectory. Without the bus, only the node
    ''' type matters: grey images for "Utente", "Tecnico" and unknown types, and black for
    ''' "Sinottico".
    ''' </summary>
    Function Elabora_Simboli(ByVal tipo As String, ByVal bus As Boolean, ByVal allarme_1 As Boolean, ByVal allarme_2 As Boolean, ByVal allarme_3 As Boolean, ByVal allarme_4 As Boolean) As String
        'Bus = true se nodo anche con ricevitore su bus concentratore
        '              allarme_1 = TRUE alammato
        On Error GoTo errore
        Elabora_Simboli = "/Resources/Nodo_grigio.jpg"
        If bus = False Then
            Select Case tipo
                Case "Utente"
                    Elabora_Simboli = "/Resources/Nodo_grigio.jpg"
                Case "Tecnico"
                    Elabora_Simboli = "/Resources/Tecnico_grigio.jpg"
                Case "Sinottico"
                    Elabora_Simboli = "/Resources/Sinottico_nero.jpg"
                Case Else
                    Elabora_Simboli = "/Resources/Nodo_grigio.jpg"
            End Select
        Else
            ' With the bus, "Sinottico" has no case of its own and falls into Case Else, so it is
            ' handled like "Utente".
            Select Case tipo
                Case "Utente"
                    ' Each later alarm check overrides the earlier one, so alarm 4 has the highest
                    ' priority: with alarms 1 and 3 both set, the result is Nodo_giallo.
                    Elabora_Simboli = "/Resources/Nodo_nero.jpg"
                    If allarme_1 Then
                        Elabora_Simboli = "/Resources/Nodo_verde.jpg"
                    End If
                    If allarme_2 Then Elabora_Simboli = "/Resources/Nodo_blu.jpg"
                    If allarme_3 Then Elabora_Simboli = "/Resources/Nodo_giallo.jpg"
                    If allarme_4 Then Elabora_Simboli = "/Resources/Nodo_rosso.jpg"
                Case "Tecnico"
                    Elabora_Simboli = "/Resources/Tecnico_nero.jpg"
                    ' A "Tecnico" node has only two bus states: black with no alarm, red with any
                    ' of the four.
                    If allarme_1 Or allarme_2 Or allarme_3 Or allarme_4 Then Elabora_Simboli = "/Resources/Tecnico_rosso.jpg"
                Case Else
                    Elabora_Simboli = "/Resources/Nodo_nero.jpg"
                    If allarme_1 Then
                        Elabora_Simboli = "/Resources/Nodo_verde.jpg"
                    End If
                    If allarme_2 Then Elabora_Simboli = "/Resources/Nodo_blu.jpg"
                    If allarme_3 Then Elabora_Simboli = "/Resources/Nodo_giallo.jpg"
                    If allarme_4 Then Elabora_Simboli = "/Resources/Nodo_rosso.jpg"
            End Select

        End If
canc:
        Exit Function
errore:
        MsgBox(Err.Description)
        Resume canc
    End Function

End Class
