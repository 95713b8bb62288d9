' Saves edits made in two grids of the GSM form, one for security sectors and one for users, and
' then refreshes every control that shows that data. When the current user row changes, one
' handler sets which of its cells can be edited and copies its phone, extension and header into
' form-level fields. A second handler moves the Utenti binding source when a search entry is
' picked. Salva_Database_settori writes the selected sector's description and time profile to the
' database and copies the result onto that sector's label, checkboxes, clock icon and button
' colour. Salva_Database_utenti copies the user grid into Personale, saves it, reports duplicate
' phones and rebuilds the admin boxes, the 64 SMS combo boxes and the two search combos. Both save
' routines detach the grids' CellValueChanged handlers while they work, and any runtime error is
' shown in a message box through On Error.
Imports System.IO.Ports
Imports System.IO
Imports System.Data.SqlClient
Imports System.Security
Imports System.ComponentModel
Imports System.Net.Sockets
'-----------------------------------------------------------------------------------------------------------------------------
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Locks the fixed columns of the row that has just become current, then unlocks only what the
    ''' row's data allows, caching the values in numero_Tel_passa, numero_passa and
    ''' Intestazione_passa.
    ''' </summary>
    Private Sub Data_Utenti_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Data_Utenti.CurrentCellChanged
        ' cattura l'evento del cambiamento della riga sulla griglia.
        On Error GoTo Fine
        ' With no current row there are no cells to lock or read, so the handler returns before
        ' touching the grid.
        If Data_Utenti.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' CellValueChanged is detached while this handler runs so Data_Utenti_CellValueChanged
        ' does not run during it; on the normal path it is attached again before exit.
        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Me.Data_Utenti_CellValueChanged
        ' modifica celle solo in lettura  (parti fisse)
        Data_Utenti.CurrentRow.Cells("Etichetta").ReadOnly = True
        ' All four columns start read-only; the checks below unlock some of them.
        Data_Utenti.CurrentRow.Cells("Interno_Gsm").ReadOnly = True
        Data_Utenti.CurrentRow.Cells("Amministratore").ReadOnly = True
        Data_Utenti.CurrentRow.Cells("Intestazione").ReadOnly = True

        ' A DBNull phone is cached as an empty string. A non-null but empty phone is cached as it
        ' is, and Amministratore stays locked; only a non-empty number lets the admin flag be
        ' edited.
        If Not IsDBNull(Data_Utenti.CurrentRow.Cells("Telefono").Value) Then
            numero_Tel_passa = Data_Utenti.CurrentRow.Cells("Telefono").Value
            If Data_Utenti.CurrentRow.Cells("Telefono").Value <> "" Then
                Data_Utenti.CurrentRow.Cells("Amministratore").ReadOnly = False
            End If
        Else
            numero_Tel_passa = ""
        End If

        ' An extension of 0 counts as none. Intestazione and Interno_Gsm stay locked and
        ' Intestazione_passa keeps its old value, but numero_passa still receives 0.
        If Not IsDBNull(Data_Utenti.CurrentRow.Cells("Interno_Gsm").Value) Then
            If Data_Utenti.CurrentRow.Cells("Interno_Gsm").Value <> 0 Then
                Data_Utenti.CurrentRow.Cells("Intestazione").ReadOnly = False
                Data_Utenti.CurrentRow.Cells("Interno_Gsm").ReadOnly = False
                If Not IsDBNull(Data_Utenti.CurrentRow.Cells("Intestazione").Value) Then
                    Intestazione_passa = Data_Utenti.CurrentRow.Cells("Intestazione").Value
                Else
                    Intestazione_passa = ""
                End If
            End If
            numero_passa = Data_Utenti.CurrentRow.Cells("Interno_Gsm").Value
        Else
            numero_passa = ""
        End If
        AddHandler Data_Utenti.CellValueChanged, AddressOf Me.Data_Utenti_CellValueChanged

Uscita:
        Exit Sub
Fine:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Both this combo and Utenti are bound to tabella_utenti in Salva_Database_utenti, so the
    ''' selected index in the combo names the same row in the binding source.
    ''' </summary>
    Private Sub Telefono_Ricerca_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Telefono_Ricerca.SelectedIndexChanged
        On Error GoTo Fine

        Utenti.Position = Telefono_Ricerca.SelectedIndex
Uscita:
        Exit Sub
Fine:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Saves the sector row selected in Sicurezza_settori_tab and mirrors its description and
    ''' profile state onto that sector's controls.
    ''' </summary>
    Private Sub Salva_Database_settori()
        On Error GoTo Fine
        Dim datarow As DatiDataSet.Sicurezza_SettoriRow
        Dim testo As String
        Dim num, n As Integer
        Dim vettore_test_settori As New List(Of Label)
        Dim vettore_settori1(3) As CheckBox
        Dim vettore_settori2(3) As CheckBox
        Dim vettore_settori3(3) As CheckBox
        Dim vettore_settori4(3) As CheckBox
        Dim vettore_bottoni_settori(3) As Button
        Dim vettore_picture(3) As PictureBox
        Dim profilo As Integer
        Dim flag_orario_sempre As Boolean = False

        ' Sector number minus one indexes the pictures, buttons and test labels. Each
        ' vettore_settoriN holds the eight checkboxes whose text shows sector N.
        vettore_picture = {Picture_profilo_S1, Picture_profilo_S2, Picture_profilo_S3, Picture_profilo_S4}
        vettore_bottoni_settori = {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}
        vettore_settori1 = {Settore1_1, Settore2_1, Settore3_1, Settore4_1, Settore5_1, Settore6_1, Settore7_1, Settore8_1}
        vettore_settori2 = {Settore1_2, Settore2_2, Settore3_2, Settore4_2, Settore5_2, Settore6_2, Settore7_2, Settore8_2}
        vettore_settori3 = {Settore1_3, Settore2_3, Settore3_3, Settore4_3, Settore5_3, Settore6_3, Settore7_3, Settore8_3}
        vettore_settori4 = {Settore1_4, Settore2_4, Settore3_4, Settore4_4, Settore5_4, Settore6_4, Settore7_4, Settore8_4}

        vettore_test_settori.Add(Test_S1)
        vettore_test_settori.Add(Test_S2)
        vettore_test_settori.Add(Test_S3)
        vettore_test_settori.Add(Test_S4)


        RemoveHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Me.Sicurezza_settori_tab_CellValueChanged
        flag_orario_sempre = False
        ' The typed dataset row is found by the primary key ID_Settori of the grid's current row,
        ' and the edits are made on that row.
        datarow = DatiDataSet.Sicurezza_Settori.FindByID_Settori(Sicurezza_settori_tab.CurrentRow.Cells("ID_Settori").Value)
        If IsDBNull(Sicurezza_settori_tab.CurrentRow.Cells("Descrizione").Value) Then
            testo = ""
        Else
            testo = Sicurezza_settori_tab.CurrentRow.Cells("Descrizione").Value
        End If

        datarow.Descrizione = testo
        ' A null profile is replaced by the highest ID in Orario_Accessi, and that highest ID also
        ' sets flag_orario_sempre. Example: if the highest ID is 5, profile 3 leaves the flag
        ' false, while profile 5 or a null profile sets it true and stores 5.
        If IsDBNull(Sicurezza_settori_tab.CurrentRow.Cells("Profilo").Value) Then
            profilo = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi()
            flag_orario_sempre = True
        Else
            profilo = Sicurezza_settori_tab.CurrentRow.Cells("Profilo").Value
            If profilo = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi() Then
                flag_orario_sempre = True
            End If
        End If
        datarow.Profilo = profilo

        ' EndEdit commits any pending binding edit before Update writes the table. Fill then
        ' reloads it so the dataset matches what was stored.
        Sicurezza_Settori_BindingSource.EndEdit()

        Sicurezza_SettoriTableAdapter.Update(DatiDataSet.Sicurezza_Settori)
        Sicurezza_SettoriTableAdapter.Fill(DatiDataSet.Sicurezza_Settori)
        ' num picks which sector's controls change. It must be between 1 and 4, because it indexes
        ' four-element collections; any other value raises an error that goes to the handler.
        num = Sicurezza_settori_tab.CurrentRow.Cells("Settore").Value
        vettore_test_settori(num - 1).Text = testo
        ' The loop runs over all eight checkboxes, but only the array that matches num receives
        ' the text.
        For n = 0 To 7
            If num = 1 Then
                vettore_settori1(n).Text = testo
            End If
            If num = 2 Then
                vettore_settori2(n).Text = testo
            End If
            If num = 3 Then
                vettore_settori3(n).Text = testo
            End If
            If num = 4 Then
                vettore_settori4(n).Text = testo
            End If
        Next
        ' The icon is loaded from a Resources folder under the current working directory, so that
        ' folder must exist there at run time.
        If flag_orario_sempre = False Then
            vettore_picture(num - 1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() + "/Resources/S-OROLOGIOOFF.png")
        Else
            vettore_picture(num - 1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() + "/Resources/S-OROLOGIO.png")
        End If

        ' The button colour is only switched between green and orange. A green button turns orange
        ' when the profile is not the highest ID, and an orange one turns green when it is; any
        ' other colour is left unchanged.
        If flag_orario_sempre = False And vettore_bottoni_settori(num - 1).BackColor = Color.Green Then
            vettore_bottoni_settori(num - 1).BackColor = Color.Orange
        End If
        If flag_orario_sempre = True And vettore_bottoni_settori(num - 1).BackColor = Color.Orange Then
            vettore_bottoni_settori(num - 1).BackColor = Color.Green
        End If


        ' After the message, the sector-label edit flag is cleared and modifica_database is set,
        ' marking that the archive changed.
        MessaggioComunicazione("Modifica etichette settori salvata in archivio !", False, True, 3000)
        modifica_etichette_sic_settori = False
        modifica_database = True
        AddHandler Sicurezza_settori_tab.CellValueChanged, AddressOf Me.Sicurezza_settori_tab_CellValueChanged

Uscita:
        Exit Sub

Fine:
        MsgBox(Err.Description)
        Resume Uscita

    End Sub

    ''' <summary>
    ''' Writes every user grid row back to Personale and saves it. It then rebuilds all controls fed
    ''' from the user list, because the tables behind them are reloaded.
    ''' </summary>
    Private Sub Salva_Database_utenti()
        On Error GoTo Fine
        Dim qa As Integer
        Dim Utenti_Source As New BindingSource
        Dim tabella_ut As DataTable

        Dim j As Integer
        Dim tabella_tip_comb As New DataTable
        Dim tabella_tip_lett As New DataTable
        Dim riga As DataRow
        Dim vettoreop(63) As MTGCComboBox
        Dim vettoretextam1(), vettoretexttam2() As TextBox
        Dim intestazione1 As String
        Dim messaggio As String
        Dim tabella_replicati As DataTable
        Dim vettore_text(7) As TextBox
        vettore_text = {TextUt1, TextUt2, TextUt3, TextUt4, TextUt5, TextUt6, TextUt7, TextUt8}

        ' The 64 combos sit in a fixed order so that index 8*i + j - 1 is TelefonojIN_(i+1).
        ' Example: i = 1, j = 1 gives index 8, which is Telefono1IN_2.
        vettoreop = {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1,
                     Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2,
                     Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3,
                     Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4,
                     Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5,
                     Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6,
                     Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7,
                     Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}


        vettoretextam1 = {Textnomeam1, Textnomeam2, Textnomeam3, Textnomeam4, Textnomeam5, Textnomeam6, Textnomeam7, Textnomeam8}
        vettoretexttam2 = {Texttelam1, Texttelam2, Texttelam3, Texttelam4, Texttelam5, Texttelam6, Texttelam7, Texttelam8}

        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Me.Data_Utenti_CellValueChanged
        ' All the saving and rebuilding happens only when the grid has at least one row.
        If Data_Utenti.Rows.Count > 0 Then
            Barra_parameter.Value = 0
            Barra_parameter.Visible = True
            Contatori_utenti.Visible = True
            Label_utenti.Visible = True
            Contatori_utenti.ForeColor = Color.Goldenrod
            Label_utenti.ForeColor = Color.Goldenrod

            Contatori_utenti.Text = ""
            ' A fresh copy of Personale is loaded only so Find can locate IDs. The position found
            ' is then used as a row index into DatiDataSet.Personale, so both tables must keep the
            ' same row order. Example: ID_Personale found at position 7 writes into
            ' DatiDataSet.Personale.Rows(7).
            tabella_ut = PersonaleTableAdapter.GetData()
            Utenti_Source.DataSource = tabella_ut
            For c = 0 To Data_Utenti.Rows.Count - 1
                Contatori_utenti.Text = Format(c)
                qa = Utenti_Source.Find("ID_Personale", Data_Utenti.Rows(c).Cells("ID_Personale").Value)
                ' Grid rows whose ID is not found return -1 and are skipped.
                If qa > -1 Then
                    Me.DatiDataSet.Personale.Rows(qa).Item("Intestazione") = Data_Utenti.Rows(c).Cells("Intestazione").Value
                    Me.DatiDataSet.Personale.Rows(qa).Item("Telefono") = Data_Utenti.Rows(c).Cells("Telefono").Value
                    Me.DatiDataSet.Personale.Rows(qa).Item("Interno_Gsm") = Data_Utenti.Rows(c).Cells("Interno_Gsm").Value
                    Me.DatiDataSet.Personale.Rows(qa).Item("Amministratore") = Data_Utenti.Rows(c).Cells("Amministratore").Value
                    Me.DatiDataSet.Personale.Rows(qa).Item("Orario_Accessi") = Data_Utenti.Rows(c).Cells("Orario_Accessi").Value
                End If
                ChangeProgBarColor(Barra_parameter, ProgressBarColor.Yellow)
                Aggiorna_Barra(Barra_parameter, 0, 100, c, Data_Utenti.Rows.Count)
            Next

            ' Validate commits the grid's open cell edit and EndEdit commits the binding source.
            ' Update then writes Personale and Fill reloads it.
            Me.Validate()
            Utenti_Gsm_BindingSource.EndEdit()
            PersonaleTableAdapter.Update(DatiDataSet.Personale)
            PersonaleTableAdapter.Fill(DatiDataSet.Personale)
            modifica_database = True
            MessaggioComunicazione("Modifica Utenti salvata !", False, True, 2000)

            ' The duplicates list appears only when the query returns at least two rows. Each row
            ' adds its Cellulare value. At i = 20, after the 21st number is added, the notice is
            ' appended and the loop stops.
            tabella_replicati = PersonaleTableAdapter.ElencoReplicatoGsmGet()
            If tabella_replicati.Rows.Count - 1 > 0 Then
                intestazione1 = "Telefoni replicati n° " & Format(tabella_replicati.Rows.Count) & vbCr
                messaggio = ""
                For i = 0 To tabella_replicati.Rows.Count - 1
                    messaggio = messaggio + "Tel. " + tabella_replicati.Rows(i)("Cellulare") + ControlChars.Cr
                    If i > 19 Then
                        messaggio = messaggio & "Hai superato i 20 " & "N.Telefono "
                        Exit For
                    End If
                Next
                MsgBox(intestazione1 & messaggio)
            End If

            ' Both grid handlers are detached while new tables are loaded. CurrentCellChanged
            ' returns once Utenti has its new data source.
            RemoveHandler Data_Utenti.CellValueChanged, AddressOf Me.Data_Utenti_CellValueChanged
            RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Me.Data_Utenti_CurrentCellChanged
            ' tabella_utenti feeds Utenti and Telefono_Ricerca, tabella_tip_comb feeds the 64 SMS
            ' combos, and tabella_admin feeds the admin boxes.
            tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
            Utenti.DataSource = tabella_utenti
            tabella_tip_comb = PersonaleTableAdapter.UtentiRotoloGsm_GetBy
            tabella_admin = PersonaleTableAdapter.Utenti_AdminGetDataBy

            AddHandler Data_Utenti.CurrentCellChanged, AddressOf Me.Data_Utenti_CurrentCellChanged
            ' cancello le intestazioni degli amministratori prima del riempimento 
            For h = 0 To 7
                vettoretextam1(h).Text = ""
                vettoretexttam2(h).Text = ""
            Next
            ' At most eight admins are shown; the i > 7 exit ignores any further rows.
            If tabella_admin.Rows.Count > 0 Then
                ' scrivo le intestazioni degli amministratori nei riquadri in alto 
                For i = 0 To tabella_admin.Rows.Count - 1
                    If i > 7 Then
                        Exit For
                    End If
                    vettoretextam1(i).Text = ""
                    vettoretexttam2(i).Text = ""
                    If Not IsDBNull(tabella_admin.Rows(i)("Intestazione")) Then
                        vettoretextam1(i).Text = tabella_admin.Rows(i)("Intestazione")
                    End If
                    If Not IsDBNull(tabella_admin.Rows(i)("Telefono")) Then
                        vettoretexttam2(i).Text = tabella_admin.Rows(i)("Telefono")
                    End If
                Next
            End If
            ' A placeholder row, "---" and "Nessun Utente", is inserted at index 0, so
            ' SelectedIndex 0 means no user. A null Sms cell selects it.
            riga = tabella_tip_comb.NewRow
            riga.Item("Telefono") = "---"
            riga.Item("Intestazione") = "Nessun Utente"
            tabella_tip_comb.Rows.InsertAt(riga, 0)
            ' Row i of tabella_IN holds columns Sms1 to Sms8, each storing an ID_Personale matched
            ' through ValueMember. tabella_IN therefore needs at least eight rows. UtentiSMS is
            ' set True for each of the eight rows.
            For i = 0 To 7
                UtentiSMS(i) = True
                For j = 1 To 8
                    vettoreop(8 * i + j - 1).Text = ""
                    vettoreop(8 * i + j - 1).Items.Clear()
                    vettoreop(8 * i + j - 1).LoadingType = MTGCComboBox.CaricamentoCombo.DataTable
                    vettoreop(8 * i + j - 1).SourceDataString = {"Telefono", "Intestazione", "ID_Personale"}
                    vettoreop(8 * i + j - 1).SourceDataTable = tabella_tip_comb
                    vettoreop(8 * i + j - 1).ValueMember = "ID_Personale"
                    vettoreop(8 * i + j - 1).BackColor = Color.LightBlue

                    ' devo riscrivere  i campi della tabella_in nelle combobox dopo l'aggiornamento del database
                    If Not IsDBNull(tabella_IN.Rows(i).Item("Sms" & Format(j))) Then
                        vettoreop(8 * i + j - 1).SelectedValue = CStr(tabella_IN.Rows(i).Item("Sms" & Format(j)))
                    Else
                        vettoreop(8 * i + j - 1).SelectedIndex = 0
                    End If

                    ChangeProgBarColor(Barra_parameter, ProgressBarColor.Yellow)
                    Aggiorna_Barra(Barra_parameter, 50, 100, (i + 1 * j), 100)
                Next
            Next
            ' With the save finished, the edit-only controls are hidden and the commands blocked
            ' during editing are enabled again.
            Barra_parameter.Visible = False
            modifica_utente = False

            Tasto_salva.Visible = False
            Button_orario.Visible = False
            Orario_accessi.Visible = False
            Contatori_utenti.Visible = False
            Label_utenti.Visible = False
            Tasto_nuovo.Enabled = True
            Tasto_elimina.Enabled = True
            Tasto_modifica_accessi.Enabled = True
            Button_modifica_utenti.Enabled = True
            Button_Utenti_rx.Enabled = True
            Button_invio_utenti_sel.Enabled = True
            Button_invio_utenti_tutti.Enabled = True
            Button_converti_oldfile.Enabled = True
            GroupBox_profili_database.Enabled = True
            Panel_Comandi.Enabled = True
            Esci.Enabled = True
            Data_Utenti.ReadOnly = True


            ' The eight TextUt boxes show Restituisce_intestazione_GSM for extensions "1" to "8".
            ' A Nothing result leaves the box empty, and the query runs a second time to fill it.
            For r = 0 To 7
                vettore_text(r).Text = ""
                If Not IsNothing(PersonaleTableAdapter.Restituisce_intestazione_GSM(CStr(r + 1))) Then
                    vettore_text(r).Text = PersonaleTableAdapter.Restituisce_intestazione_GSM(CStr(r + 1))
                End If
            Next

            ' The search handlers are detached while the combos are cleared and reset to -1, so
            ' repopulating them does not move Utenti or run Ricerca_Numero_SelectedIndexChanged.
            RemoveHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Me.Telefono_Ricerca_SelectedIndexChanged
            RemoveHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Me.Ricerca_Numero_SelectedIndexChanged
            Telefono_Ricerca.Text = ""
            Telefono_Ricerca.Items.Clear()
            Telefono_Ricerca.LoadingType = MTGCComboBox.CaricamentoCombo.DataTable
            Telefono_Ricerca.SourceDataString = {"Telefono", "Intestazione", "ID_Personale"}
            Telefono_Ricerca.SourceDataTable = tabella_utenti
            Telefono_Ricerca.ValueMember = "ID_Personale"
            Telefono_Ricerca.SelectedIndex = -1

            ' Ricerca_Numero lists only admins, with a "Nessun Numero" placeholder at index 0.
            tabella_tip_lett = PersonaleTableAdapter.Utenti_AdminGetDataBy
            riga = tabella_tip_lett.NewRow
            riga.Item("Telefono") = "Nessun Numero"
            tabella_tip_lett.Rows.InsertAt(riga, 0)
            Ricerca_Numero.Text = ""
            Ricerca_Numero.Items.Clear()
            Ricerca_Numero.LoadingType = MTGCComboBox.CaricamentoCombo.DataTable
            Ricerca_Numero.SourceDataString = {"Telefono", "Intestazione", "ID_Personale"}
            Ricerca_Numero.SourceDataTable = tabella_tip_lett
            Ricerca_Numero.ValueMember = "ID_Personale"
            Ricerca_Numero.SelectedIndex = -1

            ' The grid is rebound to Utenti before CellValueChanged is attached again, so the
            ' rebinding does not run that handler.
            Data_Utenti.DataSource = Utenti
            AddHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Me.Telefono_Ricerca_SelectedIndexChanged
            AddHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Me.Ricerca_Numero_SelectedIndexChanged

            AddHandler Data_Utenti.CellValueChanged, AddressOf Me.Data_Utenti_CellValueChanged
        End If

Uscita:
        Exit Sub

Fine:
        ' Any runtime error shows its description and leaves through Uscita, skipping whatever
        ' steps remained.
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

End Class
'-----------------------------------------------------------------------------------------------------------------------------
