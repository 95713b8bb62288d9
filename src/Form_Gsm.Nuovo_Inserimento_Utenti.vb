' Handles the GSM users form: it confirms and closes the form, bulk-inserts numbered GSM users
' into the Personale table, shows timed status messages, applies an access-time profile to a
' security sector, and checks edits in the users and sectors grids. Insertion and sector edits set
' modifica_database, which Esci_Click reads to decide whether to ask about saving before closing.
' Grid and combo handlers are detached before the code writes cell values or rebinds data, and
' reattached afterwards, so those writes do not re-enter the same checks. Invalid user edits are
' reverted to the values held in numero_Tel_passa, numero_passa and Intestazione_passa.
Imports CaricamentoCombo = MTGCComboBox.CaricamentoCombo

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Disposes the form. It is called from Esci_Click when there is nothing to save or the user
    ''' declines saving.
    ''' </summary>
    Private Sub CHIUDI()
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' Nothing changes unless the user answers Yes. If modifica_database is set and the user then
    ''' chooses to save, Panel_Progetto is shown and the form stays open instead of closing.
    ''' </summary>
    Private Sub Esci_Click(sender As System.Object, e As System.EventArgs) Handles Esci.Click
        On Error GoTo Errore
        ' funzione di uscita dal carico list
        Dim Risposta As String
        ' DefaultButton2 makes No the default, so pressing Enter does not close the application.
        Dim Stile As Integer = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Risposta = "Vuoi Chiudere l'Applicazione ?"

        ' Yes falls through to the closing steps. No, and any other result, return with the link
        ' and files untouched.
        Select Case MsgBox(Risposta, Stile, "Decidi")
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Exit Sub
            Case Else
                Exit Sub
        End Select

        ' When online, the link (TCP or serial) is closed and the node display reset before
        ' anything else, so the port is released on every path out.
        If Not stati_off_line Then
            If Serial_temp(0) = "TCP" Then
                Porta_TCP_Close()
            ElseIf porta_rs232.IsOpen Then
                porta_rs232.Close()
            End If
            Label_ID_nodo.Text = "---"
            ' The image path is built from the process's current directory, so it only resolves
            ' when the application runs from its own folder.
            Immagine_nodo.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")

            ' Clearing Serial_temp(0) means a later check for "TCP" fails until the link type is
            ' set again.
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            stati_off_line = True
        End If

        ' The wav file at this fixed path is removed on exit only if it exists.
        If IO.File.Exists("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav") Then
            IO.File.Delete("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav")
        End If

        If modifica_database Then
            Risposta = "SALVA le modifiche prima di chiudere ? "
            Select Case MsgBox(Risposta, Stile, "Decidi")
                Case MsgBoxResult.No
                    Call CHIUDI()
                Case MsgBoxResult.Yes
                    ' Centers the panel on the form. For example, a form 800 wide with a panel 300
                    ' wide gives x = 250.
                    Panel_Progetto.Location = New Point((Me.Width - Panel_Progetto.Width) / 2, (Me.Height - Panel_Progetto.Height) / 2)
                    Panel_Progetto.Visible = True
            End Select

        Else

            Call CHIUDI()
        End If
Finito:
        Exit Sub
' Shared error pattern: show the error text, then resume at Finito, which leaves the sub.
Errore:
        MsgBox(Err.Description)
        Resume Finito

    End Sub
    ''' <summary>
    ''' Each hover event reloads the image from the Resources folder on disk.
    ''' </summary>
    Private Sub Esci_MouseEnter(sender As System.Object, e As System.EventArgs) Handles Esci.MouseEnter
        ' modifica immagine al passaggio mouse
        Esci.BackgroundImage = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/EsciR.png")
    End Sub
    Private Sub Esci_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Esci.MouseLeave
        ' modifica immagine al passaggio mouse
        Esci.BackgroundImage = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/EsciN.png")
    End Sub
    Private Sub Tasto_nuovo_Click(sender As System.Object, e As System.EventArgs) Handles Tasto_nuovo.Click
        Nuovo_Inserimento()
    End Sub

    ''' <summary>
    ''' Asks how many users to add, numbers them after the highest existing Interno_Gsm, and saves
    ''' each row at once. It then rebinds the users grid, the 64 SMS combos and the search combo to
    ''' the reloaded data.
    ''' </summary>
    Private Sub Nuovo_Inserimento()
        On Error GoTo Errore
        Dim Riga As DataRow ' dichiara una variabile tipo datarow
        ' The 64 combos are in row-major order: suffix _1.._8 is row j+1 and Telefono1..8 is
        ' column i, so the index is 8*j+i-1. For example, Telefono3IN_3 is at index 18.
        Dim Combobox(63) As MTGCComboBox
        Dim Ind_Tel, i, j As Integer
        Dim Membro As Double
        Dim Nuova_Riga As DataRow
        Dim Tabella_special As New DataTable
        Combobox = {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1,
                    Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2,
                    Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3,
                    Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4,
                    Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5,
                    Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6,
                    Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7,
                    Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}

        Barra.Value = 0
        Barra.Visible = True
        Data_Utenti.Focus()
        Dim Numero_membri As Object = ""

        ' At least one access-time profile must exist. When Min_ID returns Nothing, the message is
        ' shown and no rows are inserted.
        If IsNothing(Orario_AccessiTableAdapter.Min_ID_Orario_Accessi) Then
            MessaggioComunicazione(" Errore Lista Profili Orari Accessi vuota !!!", False, False, 2000)
        Else
            ' When Personale is empty, a seed "Installatore" row with Interno_Gsm 0 and the
            ' highest profile ID is added first. It reaches the database through the Update inside
            ' the loop below.
            If DatiDataSet.Personale.Rows.Count = 0 Then
                ' inserimento 1 riga di territorio
                Riga = DatiDataSet.Personale.NewRow
                Riga("Intestazione") = "Installatore"
                Riga("Interno_Gsm") = 0
                Riga("Telefono") = ""
                Riga("Amministratore") = False
                Riga("Orario_Accessi") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi
                DatiDataSet.Personale.Rows.Add(Riga) ' inserisce la riga nella tablella territorio
            End If
            ' chiede quanti inserimenti vuole fare
            Numero_membri = InputBox("Quanti Nominativi vuoi inserire ?")

            ' Numbering continues from the highest stored Interno_Gsm, or from 0 when there is
            ' none.
            If IsDBNull(PersonaleTableAdapter.RestituisceMax_internoGSM) Then
                Ind_Tel = 0
            Else
                Ind_Tel = Val(PersonaleTableAdapter.RestituisceMax_internoGSM)
            End If

            ' Limit check. With a highest number of 5, a request for 3 and UtentiMAX 10, the total
            ' is 8 ≤ 10, so rows 6, 7 and 8 are added. A request for 6 gives 11 and only the
            ' message appears.
            If (Ind_Tel + Val(Numero_membri) <= UtentiMAX) Then
                ' Membro is a Double looped to Val of the answer, so "2.5" adds two rows.
                For Membro = 1 To Val(Numero_membri)

                    ' Each new row gets the placeholder phone "Telefono", which the grid painter
                    ' shows in BlueViolet, and the lowest profile ID.
                    Riga = DatiDataSet.Personale.NewRow
                    Riga("Interno_Gsm") = Ind_Tel + Membro
                    Riga("Intestazione") = "Gsm - " & Format(Ind_Tel + Membro, "")
                    Riga("Telefono") = "Telefono"
                    Riga("Amministratore") = False
                    Riga("Orario_Accessi") = Orario_AccessiTableAdapter.Min_ID_Orario_Accessi
                    DatiDataSet.Personale.Rows.Add(Riga) ' inserisce la riga nella tablella territorio
                    ' Every iteration commits, writes and reloads the whole table, so each row is
                    ' stored before the next one is built.
                    Me.Validate()
                    Utenti_Gsm_BindingSource.EndEdit()
                    PersonaleTableAdapter.Update(DatiDataSet.Personale)
                    PersonaleTableAdapter.Fill(DatiDataSet.Personale)
                    modifica_database = True
                    ' Detached so the edit checks in Data_Utenti_CellValueChanged and the
                    ' CurrentCellChanged handler do not run while the grid is rebound to the new
                    ' tabella_utenti.
                    RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                    RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

                    tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
                    Utenti.DataSource = tabella_utenti
                    Data_Utenti.DataSource = Utenti

                    AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                    AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

                    ' A "Nessun Utente" row with phone "---" is inserted at position 0, so index 0
                    ' in every SMS combo means no user is assigned.
                    Tabella_special = PersonaleTableAdapter.UtentiRotoloGsm_GetBy
                    Nuova_Riga = Tabella_special.NewRow
                    Nuova_Riga("Telefono") = "---"
                    Nuova_Riga("Intestazione") = "Nessun Utente"
                    Tabella_special.Rows.InsertAt(Nuova_Riga, 0)

                    ' For each of the 8 rows of tabella_IN and its Sms1..Sms8 columns, the combo
                    ' is rebound and its stored ID_Personale is restored. DBNull selects "Nessun
                    ' Utente". For example, j=2, i=3 sets Telefono3IN_3 from column Sms3 of row 2,
                    ' so tabella_IN needs at least 8 rows.
                    For j = 0 To 7
                        UtentiSMS(j) = True
                        For i = 1 To 8
                            Combobox(8 * j + i - 1).Text = ""
                            Combobox(8 * j + i - 1).Items.Clear()
                            Combobox(8 * j + i - 1).LoadingType = CaricamentoCombo.DataTable
                            Combobox(8 * j + i - 1).SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}

                            Combobox(8 * j + i - 1).SourceDataTable = Tabella_special ' definisce la sorgente datatable

                            Combobox(8 * j + i - 1).ValueMember = "ID_Personale"
                            Combobox(8 * j + i - 1).BackColor = Color.Aquamarine
                            If Not IsDBNull(tabella_IN.Rows(j)("Sms" & Format(i, ""))) Then
                                ' The stored ID is matched through ValueMember "ID_Personale",
                                ' passed as a string.
                                Combobox(8 * j + i - 1).SelectedValue = CStr((tabella_IN.Rows(j)("Sms" & Format(i, ""))))
                            Else
                                Combobox(8 * j + i - 1).SelectedIndex = 0
                            End If

                        Next
                    Next
                    ChangeProgBarColor(Barra, ProgressBarColor.Yellow)
                    ' Called after each saved row, with the current member and the requested
                    ' total.
                    Aggiorna_Barra(Barra, 0, 100, CInt(Membro), CInt(Val(Numero_membri)))
                Next

                ' The search combo is rebound once, after all rows exist. Its handler is off so
                ' clearing it and setting SelectedIndex to -1 do not start a search.
                RemoveHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged

                Telefono_Ricerca.Text = ""
                Telefono_Ricerca.Items.Clear()
                Telefono_Ricerca.LoadingType = CaricamentoCombo.DataTable
                Telefono_Ricerca.SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}

                Telefono_Ricerca.SourceDataTable = tabella_utenti ' definisce la sorgente datatable

                Telefono_Ricerca.ValueMember = "ID_Personale"
                Telefono_Ricerca.SelectedIndex = -1

                AddHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged

            Else
                ' The timer argument is False, so this message stays visible until a later call
                ' enables the timer.
                MessaggioComunicazione("Max Utenti " & Format(UtentiMAX, "") & "  Inseribili !!!", False, False, 2000)
            End If
        End If
        Barra.Visible = False
Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub

    ''' <summary>
    ''' Errore chooses the error or info icon. When timer is True, Timer_messaggio hides the message
    ''' after timer_value_ms; when it is False, the timer is disabled and the message remains.
    ''' </summary>
    Public Sub MessaggioComunicazione(ByVal Testo As String, ByVal Errore As Boolean, ByVal timer As Boolean, ByVal timer_value_ms As Integer)

        On Error GoTo Errore
        If Errore Then
            Immag_messaggio.Image = My.Resources._Error
        Else
            Immag_messaggio.Image = My.Resources.Messaggio
        End If
        Messaggio.Text = Testo
        Immag_messaggio.Visible = True
        Messaggio.Visible = True
        Timer_messaggio.Enabled = timer
        Timer_messaggio.Interval = timer_value_ms
Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub
    ''' <summary>
    ''' Hides the message and disables the timer, so each timed message disappears after a single
    ''' tick.
    ''' </summary>
    Private Sub Timer_messaggio_Tick(sender As System.Object, e As System.EventArgs) Handles Timer_messaggio.Tick
        On Error GoTo Errore
        Immag_messaggio.Visible = False
        Messaggio.Visible = False
        Timer_messaggio.Enabled = False
Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub
    ''' <summary>
    ''' Writes the selected profile into the Sicurezza_Settori row for sector button_val_sett, saves
    ''' it, and recolors that sector's button and clock image. The handler is detached for the
    ''' duration, so the reload does not fire it again.
    ''' </summary>
    Private Sub Orario_accessi_set_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Orario_accessi_set.SelectedIndexChanged
        On Error GoTo Errore
        Dim Valore As Boolean
        Dim Picture_profilo_set(3) As PictureBox
        Dim Button_profilo_set(3) As Button
        Dim Riga As DatiDataSet.Sicurezza_SettoriRow 'dichiara una variabile datarow
        Dim index_setting As Integer, val_match As Double
        Picture_profilo_set = {Picture_profilo_S1, Picture_profilo_S2, Picture_profilo_S3, Picture_profilo_S4}
        Button_profilo_set = {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}
        RemoveHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged
        If Orario_accessi_set.SelectedIndex > -1 Then

            ' button_val_sett is the sector number 1..4. It is used both to look up the row ID
            ' here and, below, as index_setting - 1 into the picture and button arrays. For
            ' example, 3 selects Picture_profilo_S3 and Button_settore_3.
            index_setting = Sicurezza_SettoriTableAdapter.Restituisce_id_settore(button_val_sett) ' legge dal database

            Riga = Me.DatiDataSet.Sicurezza_Settori.FindByID_Settori(CInt(index_setting)) ' inserisce nella variabile il dataset
            ' Col2 of the selected item holds the profile ID that is stored and compared.
            Riga.Profilo = CInt(Orario_accessi_set.SelectedItem.Col2)
            val_match = CDbl(Orario_accessi_set.SelectedItem.Col2)

            ' The highest profile ID (also given to the seed Installatore row) gets the green,
            ' OROLOGIOOFF look. Any other profile gets orange with S-OROLOGIO.
            If val_match = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                Valore = True
            End If

            ' Order matters: pending binding edits are committed, then written, then the table is
            ' reloaded.
            Sicurezza_Settori_BindingSource.EndEdit()
            Sicurezza_SettoriTableAdapter.Update(DatiDataSet.Sicurezza_Settori) ' aggiorna la tabella massimizzata
            Sicurezza_SettoriTableAdapter.Fill(DatiDataSet.Sicurezza_Settori)   ' riarseca la tabella senza filtro
            index_setting = button_val_sett

            If Valore Then
                Picture_profilo_set(index_setting - 1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-OROLOGIOOFF.png")
                Button_profilo_set(index_setting - 1).BackColor = Color.Green
            Else
                Picture_profilo_set(index_setting - 1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-OROLOGIO.png")
                Button_profilo_set(index_setting - 1).BackColor = Color.Orange
            End If

            Sicurezza_settori_tab.DataSource = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy

            MessaggioComunicazione("Modifica etichette settori salvata in archivio !", False, True, 3000)
            ' The sector table was just written, so the label-edit flag is cleared.
            ' modifica_database still prompts a save on exit.
            modifica_etichette_sic_settori = False
            modifica_database = True
        End If

        AddHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged

Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub
    ''' <summary>
    ''' Keeps Descrizione to 12 characters by cutting the typed text with Mid from position 1. For
    ''' example, "Ingresso principale" becomes "Ingresso pri".
    ''' </summary>
    Private Sub Sicurezza_settori_tab_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Sicurezza_settori_tab.CellValueChanged
        On Error GoTo Errore

        ' Detached so that writing the truncated value back does not call this handler again.
        RemoveHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Sicurezza_settori_tab_CellValueChanged
        If Sicurezza_settori_tab.Columns(e.ColumnIndex).Name = "Descrizione" Then
            If Len(Sicurezza_settori_tab.Rows(e.RowIndex).Cells("Descrizione").Value) <= 12 Then

            Else
                Sicurezza_settori_tab.Rows(e.RowIndex).Cells("Descrizione").Value = Mid(Sicurezza_settori_tab.Rows(e.RowIndex).Cells("Descrizione").Value, 1, 12)

            End If
        End If
        ' Any change in any column marks the labels as modified and saves them at once (Mono's grid
        ' never raises RowValidating).
        modifica_etichette_sic_settori = True
        AddHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Sicurezza_settori_tab_CellValueChanged
        ' Saving happens after the handler is reattached, on every change.
        Salva_Database_settori()

Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub
    Private Sub Sicurezza_settori_tab_RowValidating(sender As System.Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles Sicurezza_settori_tab.RowValidating
        On Error GoTo Errore
        ' Saves only if a label edit is still pending; Orario_accessi_set clears this flag after
        ' its own save.
        If modifica_etichette_sic_settori Then
            Salva_Database_settori()
        End If
Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub


    ''' <summary>
    ''' While modifica_utente is set, selected cells are drawn bold in white on blue. Otherwise the
    ''' text color marks rows: BlueViolet for a placeholder or empty phone, and Red when the phone
    ''' equals Numero_Amministratore.
    ''' </summary>
    Private Sub Data_Utenti_CellPainting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Data_Utenti.CellPainting
        On Error GoTo Errore

        ' Header cells (row or column -1) are left to default painting.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub
        If modifica_utente Then
            If Data_Utenti.Item(e.ColumnIndex, e.RowIndex).Selected = True Then
                ' A new Font object is created on every paint of a selected cell.
                e.CellStyle.Font = New Font(Me.Font, FontStyle.Bold)
                e.CellStyle.SelectionBackColor = Color.Blue
                e.CellStyle.SelectionForeColor = Color.White
            Else
                e.CellStyle.Font = New Font(Me.Font, FontStyle.Regular)
            End If
        Else
            If Not IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) Then
                If Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = "Telefono" Or Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = "" Then
                    e.CellStyle.ForeColor = Color.BlueViolet
                Else
                    If Not IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Numero_Amministratore").Value) Then
                        If (Data_Utenti.Rows(e.RowIndex).Cells("Numero_Amministratore").Value = Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) Then

                            e.CellStyle.ForeColor = Color.Red
                        End If
                    End If
                End If
            End If
        End If
Finito:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub
    ''' <summary>
    ''' Checks the edited column and reverts invalid values to numero_Tel_passa, numero_passa or
    ''' Intestazione_passa. The handler is detached so those reverts do not re-enter, and it is
    ''' reattached at Finito on both the normal path and the error path.
    ''' </summary>
    Private Sub Data_Utenti_CellValueChanged(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Data_Utenti.CellValueChanged
        On Error GoTo Errore

        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged

        If Data_Utenti.Columns(e.ColumnIndex).Name = "Telefono" Then
            If IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) Then
                ' A cleared phone becomes the "Telefono" placeholder, except on the row with
                ' Interno_Gsm 0.
                If Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value <> 0 Then
                    Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = "Telefono"
                End If
            Else
                ' verifica se più caratteri e' un telefono valido
                If Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = " " Then
                    Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = "Telefono"
                Else
                    ' The placeholder "Telefono" is accepted without checks.
                    If Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value <> "Telefono" Then
                        ' Val reads only a leading number, so "abc" or "000" give 0 and the
                        ' previous phone is restored.
                        If Val(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) = 0 Then
                            Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = numero_Tel_passa
                        Else
                            Dim i As Integer
                            ' Every character must be a digit, codes 48..57. For example, "+39..."
                            ' passes Val as 39, but '+' (43) fails here.
                            For i = 0 To Len(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) - 1
                                If (Asc(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value(i)) < 48) Or (Asc(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value(i)) > 57) Then
                                    MessaggioComunicazione("Il telefono non è scritto in un formato corretto!", True, True, 2000)
                                    Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = numero_Tel_passa
                                    GoTo Uscita
                                End If
                            Next
                            ' controlla se il telefono non è ancora presente nel database
                            If PersonaleTableAdapter.VerificaNumeroTel(Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value) > 0 Then
                                MessaggioComunicazione("Il N.Telefonico esiste in elenco !!!", True, True, 2000)
                                Data_Utenti.Rows(e.RowIndex).Cells("Telefono").Value = numero_Tel_passa
                            End If

                        End If
                    End If
                End If
            End If
' Target of the GoTo above: a bad character skips the duplicate check.
Uscita:
        End If

        If Data_Utenti.Columns(e.ColumnIndex).Name = "Interno_Gsm" Then
            If Not IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value) Then

                ' The extension must be between 0 and 1000 inclusive. Val reads only the leading
                ' digits, so "12a" counts as 12.
                If (Val(Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value) < 0) Or (Val(Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value) > 1000) Then
                    MessaggioComunicazione("Numero Interno non compreso tra 0 e 1000 !", True, True, 2000)
                    Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value = numero_passa
                Else
                    ' The number is normalized through Val before the lookup, so "007" is checked
                    ' as "7". A returned value means the extension is taken.
                    If PersonaleTableAdapter.Verifica_interno_GSM(CStr(Val(Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value))).HasValue Then
                        MessaggioComunicazione("Numero Interno esistente in elenco!", True, True, 2000)
                        Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value = numero_passa
                    End If
                End If
            End If

        End If

        ' A change reported for this column flips the Amministratore cell between True and False.
        If Data_Utenti.Columns(e.ColumnIndex).Name = "Aministratore" Then
            If Data_Utenti.Rows(e.RowIndex).Cells("Amministratore").Value = False Then
                Data_Utenti.Rows(e.RowIndex).Cells("Amministratore").Value = True
            Else
                Data_Utenti.Rows(e.RowIndex).Cells("Amministratore").Value = False
            End If
        End If


        ' An empty or null heading is restored from Intestazione_passa. A heading longer than 12
        ' characters is cut to 12, and the cut text also becomes the new Intestazione_passa.
        If Data_Utenti.Columns(e.ColumnIndex).Name = "Intestazione" Then
            If IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value) Then
                Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value = Intestazione_passa
            Else
                If Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value = "" Then
                    Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value = Intestazione_passa
                Else
                    If Len(Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value) > 12 Then
                        Intestazione_passa = Mid(Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value, 1, 12)
                        Data_Utenti.Rows(e.RowIndex).Cells("Intestazione").Value = Intestazione_passa

                    End If
                End If
            End If
        End If
' Both the normal path and the error path (via Resume Finito) reach this line, so the handler is
' always reattached.
Finito:
        AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Finito
    End Sub

End Class
