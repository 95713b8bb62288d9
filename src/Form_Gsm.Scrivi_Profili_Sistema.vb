' Copies the GSM unit's configuration from the local database tables into the device's memory, one
' fixed-size frame per memory block, over either the serial port or an already open TCP stream.
' Scrivi_Profili_Sistema reloads every table through the table adapters and builds a warning that
' lists the empty ones. It sends only after the user confirms. Depending on TipoSave it writes
' user records for a range of Interno_Gsm numbers, and for "ALL" it also writes time profiles,
' passwords, inputs, phone lists, parameters, outputs, messages and operator data, each block at
' its own address. Every frame is built in the shared Help_Stringa_pass buffer with the same
' six-byte header, and each write waits for a reply before the next one. A failed reply, the
' Stop_txrx flag or a runtime error all lead to the uscita exit, which closes the serial port and
' restores the controls.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' COM chooses the link: the literal "TCP" uses NetStream and any other value uses porta_rs232.
    ''' TipoSave is expected to be "UTENTI-ALL", "UTENTI-SEL" or "ALL". Any other string still
    ''' reloads the tables and asks for confirmation, but sends nothing and skips the final user
    ''' reload. Ute_inizio and Ute_fine bound the Interno_Gsm numbers sent, both inclusive. When
    ''' Ute_inizio is greater than Ute_fine, the user loop runs zero times.
    ''' </summary>
    Private Sub Scrivi_Profili_Sistema(ByVal COM As String, ByVal TipoSave As String, ByVal Ute_inizio As Integer, ByVal Ute_fine As Integer)
        ' Any runtime error jumps to errore, which then resumes at uscita so the port and the
        ' controls are still restored. This covers reading Rows(n) of a table that is too short, a
        ' DBNull converted to a Byte, and a value too large for a Byte.
        On Error GoTo errore
        ' Byte 0 of every frame holds this value. On the serial link, the first byte of each reply
        ' must equal it, or the transfer stops as not connected.
        Const codice_impianto = 200
        Dim tabella_orario As DataTable
        Dim tabella_settori As DataTable
        Dim tabella_sic_ingressi As DataTable
        ' Used only for Find on ID_Orario_Accessi. No sort is set here, so the position it returns
        ' follows the row order of tabella_orario, which is the order the profile loop sends. A
        ' position from 0 to 4 therefore also serves as the profile slot written into user and
        ' sector records.
        Dim Tabella_ordinata As New BindingSource
        Dim contatore_help As Integer
        Dim riga As Integer
        Dim Indice As Integer
        ' These hold the high, middle and low bytes when a 16-bit address or a 24-bit password
        ' value is split across frame bytes.
        Dim byte_help_H As Byte, byte_help_M As Byte, byte_help_L As Byte
        ' Device memory address of the frame being built. Bytes 3 and 4 carry it, high byte first.
        Dim mem_help As Integer
        Dim Messaggio As String
        ' Position returned by Tabella_ordinata.Find, or -1 when no profile row has the requested
        ' ID.
        Dim intestazione_scelta As Integer
        ' Holds the MsgBox answer first, and later the Interno_Gsm numbers stored two bytes at a
        ' time in the phone blocks.
        Dim ris_help As Integer
        Dim colonna As Integer
        ' Shared 101-byte frame buffer reused by every block. Bytes 0 to 5 are the header and data
        ' starts at byte 6. Each block first fills its data area with 255 (or 0 for profile
        ' times), so any field left unset is sent as that fill. Bytes past the length passed to
        ' Write are never sent.
        Dim Help_Stringa_pass(100) As Byte

        ' The grid's handlers are detached while the binding sources are reloaded, so that
        ' reassigning Utenti.DataSource does not run the grid's edit logic on a table that is only
        ' partly loaded. They are attached again once every table is loaded.
        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
        'oggetto binding
        tabella_orario = Orario_AccessiTableAdapter.GetData()
        Tabella_ordinata.DataSource = tabella_orario
        ' tabella_utenti and Utenti are form-level, so this reload also changes what the user grid
        ' shows. The user loop later finds rows through Utenti.Find and indexes tabella_utenti
        ' with the result.
        tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
        Utenti.DataSource = tabella_utenti
        tabella_admin = PersonaleTableAdapter.Utenti_AdminGetDataBy()
        tabella_IN = Gsm_IngressiTableAdapter.GetData
        tabella_OUT = Gsm_UsciteTableAdapter.GetData
        tabella_mex_service = Azioni_GsmTableAdapter.GetData
        tabella_mex_azioni_interne = Azioni_Gsm_InterneTableAdapter.GetData
        tabella_setup = SetupTableAdapter.GetData
        ' tabella_gestori is reloaded only when a setup row exists, and is filtered by that row's
        ' Gestore value. Otherwise it keeps whatever this form held before the call.
        If tabella_setup.Rows.Count > 0 Then tabella_gestori = Gsm_GestoriTableAdapter.Gestori_SelGetDataBy(tabella_setup.Rows(0).Item("Gestore"))
        tabella_settori = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy()
        tabella_sic_ingressi = Sicurezza_IngressiTableAdapter.GetData
        AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

        'controllo errori
        Messaggio = ""
        ' Each check appends one line per empty table to Messaggio, so the confirmation box lists
        ' every problem found. None of these checks stops the transfer by itself; they only inform
        ' the user's choice.
        If TipoSave = "UTENTI-ALL" Or TipoSave = "ALL" Then
            If tabella_utenti.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Utente" + Chr(13)
            End If
        End If
        ' For a single-user save, the text names the user as "UT-" followed by Ute_inizio, with no
        ' line break. The confirmation question therefore follows on the same line.
        If TipoSave = "UTENTI-SEL" Then
            If tabella_utenti.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Utente" + Chr(13)
            Else
                Messaggio = Messaggio + "UT-" & Format(Ute_inizio, "")
            End If
        End If
        ' Only ALL mode reads these tables. Its blocks index fixed rows: at least 8 rows in
        ' tabella_IN and tabella_sic_ingressi, 4 in tabella_settori and tabella_OUT, 20 in
        ' tabella_mex_service, 10 in tabella_mex_azioni_interne, and row 0 of setup. If the user
        ' continues with a shorter table, the first read past its end raises an error and the run
        ' ends through errore.
        If TipoSave = "ALL" Then
            If tabella_orario.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Profilo Orario" + Chr(13)
            End If
            If tabella_IN.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Parametro SET-ING" + Chr(13)
            End If
            If tabella_setup.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun SET-Parametri" + Chr(13)
            End If
            If tabella_sic_ingressi.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun SET-Ingressi" + Chr(13)
            End If
            If tabella_settori.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun SET-Settori" + Chr(13)
            End If
            If tabella_OUT.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Parametro SET-OUT" + Chr(13)
            End If
            If tabella_mex_service.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Mex Service" + Chr(13)
            End If
            If tabella_admin.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Utente Amministratore" + Chr(13)
            End If
            If tabella_mex_azioni_interne.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun Mex Azioni Int." + Chr(13)
            End If
            If tabella_setup.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun SET-Parametri" + Chr(13)
            End If
            If tabella_setup.Rows.Count = 0 Then
                Messaggio = Messaggio + "Nessun SET-Parametri" + Chr(13)
            End If
            ' This line is added when the setup's Gestore field equals 1, the same field used at
            ' load time to choose the tabella_gestori row.
            If tabella_setup.Rows.Count > 0 AndAlso tabella_setup.Rows(0).Item("Gestore") = 1 Then
                Messaggio = Messaggio + "Nessun Gestore" + Chr(13)
            End If
        End If

        ris_help = 0
        ' The question is always appended, so the box appears even when every table has data.
        Messaggio = Messaggio + "Attenzione !! Aggiornamento dati.  Vuoi continuare ?"
        ' vbDefaultButton2 makes No the default, so pressing Enter cancels. Only Yes goes on to
        ' open the link and send.
        ris_help = MsgBox(Messaggio, vbYesNo + vbQuestion + vbDefaultButton2, "Decidi")
        If ris_help = vbNo Then
            GoTo uscita
        End If
        rx_terminale = False
        If TipoSave = "ALL" Then  'la colonna settori  arriva fino a 3
            ' The overall bar Barra_Azzera is shown only in ALL mode, where each block advances it
            ' within its own band. The user-only modes use Barra instead.
            ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Red)
            Barra_Azzera.Value = 0
            Barra_Azzera.Visible = True
            Button_Stop_Sistema.Visible = True
        End If
        ' The serial port is opened here and closed at uscita. The TCP path writes to NetStream,
        ' which must already be connected because this routine never opens it.
        If COM <> "TCP" Then
            If porta_rs232.IsOpen = False Then porta_rs232.Open()
        End If

        ' aggiorna utenti 
        If TipoSave = "UTENTI-ALL" Or TipoSave = "UTENTI-SEL" Or TipoSave = "ALL" Then
            mem_help = 0
            contatore_help = 0
            If TipoSave = "UTENTI-ALL" Or TipoSave = "UTENTI-SEL" Then
                ChangeProgBarColor(Barra, ProgressBarColor.Red)
                Contatori_utenti.Visible = True
                Label_utenti.Visible = True
                Contatori_utenti.ForeColor = Color.Red
                Label_utenti.ForeColor = Color.Red
                Contatori_utenti.Text = ""
                Barra.Value = 0
                Barra.Visible = True
            End If
            ' Esci stays disabled for the whole transfer and is enabled again only at uscita,
            ' whichever way the routine ends.
            Esci.Enabled = False
            ' Header for user frames: 38 bytes are written in total, byte 1 equals that length,
            ' and byte 5 equals the 32 data bytes after the six-byte header. Bytes 3 and 4 are set
            ' for each user.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 38 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = &H20
            ' The loop walks every Interno_Gsm number in the range, not only the existing users. A
            ' number with no row still gets a frame whose data is all 255, which overwrites that
            ' device slot.
            For Indice = Ute_inizio To Ute_fine
                Contatori_utenti.Text = Format(Indice, "")
                ' The data area is filled with 255 before the lookup. A skipped number is then
                ' sent as an all-255 record, and the unused characters of a found user stay 255.
                For riga = 6 To 38 : Help_Stringa_pass(riga) = 255 : Next
                ' Find returns a position in the Utenti binding source, and that position is used
                ' directly as a row index into tabella_utenti. This works only while the binding
                ' source keeps the table's row order.
                If Utenti.Find("Interno_Gsm", Indice) > -1 Then
                    riga = Utenti.Find("Interno_Gsm", Indice)
                Else
                    GoTo salta
                End If
                For colonna = 6 To 38 : Help_Stringa_pass(colonna) = 255 : Next
                ' contatore_help counts only the users actually found. The label then shows that
                ' count instead of the number being processed.
                contatore_help += 1
                Contatori_utenti.Text = Format(contatore_help, "")
                ' Intestazione is copied one character per byte into bytes 6 to 17. Longer text is
                ' cut at 12 characters, and shorter text leaves 255 after it.
                If (IsDBNull(tabella_utenti.Rows(riga).Item("Intestazione")) = False) Then
                    For colonna = 0 To 11
                        If colonna <= (Len(tabella_utenti.Rows(riga).Item("Intestazione")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_utenti.Rows(riga).Item("Intestazione"))(colonna))
                        End If
                    Next
                End If
                ' The phone field is skipped when it is null or holds the literal text "Telefono".
                If ((IsDBNull(tabella_utenti.Rows(riga).Item("Telefono")) = False) And tabella_utenti.Rows(riga).Item("Telefono") <> "Telefono") Then
                    ' Up to 16 characters go to bytes 18 to 33, each at its own position.
                    ' Characters with codes 48 to 58 ('0' to '9' and ':') are copied. Any other
                    ' character keeps 255 in its place, and later digits are not shifted down.
                    ' Example: "+3906" leaves byte 18 at 255 and puts '3', '9', '0', '6' in bytes
                    ' 19 to 22.
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_utenti.Rows(riga).Item("Telefono")) - 1) Then
                            If ((Asc(tabella_utenti.Rows(riga).Item("Telefono")(colonna)) >= 48) And (Asc(tabella_utenti.Rows(riga).Item("Telefono")(colonna)) <= 58)) Then
                                Help_Stringa_pass(colonna + 18) = Asc(tabella_utenti.Rows(riga).Item("Telefono")(colonna))
                            End If
                        End If
                    Next
                End If
                ' Byte 34 starts at 4 and gets bit 0 for administrators, so an administrator is
                ' sent as 5 and any other user as 4.
                Help_Stringa_pass(34) = 4  'バイト ID E ADMIN
                If tabella_utenti.Rows(riga).Item("Amministratore") = True Then Help_Stringa_pass(34) = Help_Stringa_pass(34) Or 1
                ' The user's Orario_Accessi ID becomes a profile position. Only positions 0 to 4
                ' are written, matching the five profile frames. A missing or higher position
                ' leaves byte 35 at 255.
                intestazione_scelta = Tabella_ordinata.Find("ID_Orario_Accessi", tabella_utenti.Rows(riga).Item("Orario_Accessi"))
                If intestazione_scelta > -1 Then
                    If intestazione_scelta <= 4 Then
                        Help_Stringa_pass(35) = intestazione_scelta
                    End If
                End If

' Found and missing users both continue from salta. Each user record takes 32 bytes, so the
' address is Indice*32 split into two bytes: number 10 gives 320, which is high byte 1 and low
' byte 64. From Interno_Gsm 2048 upward the high byte would exceed 255, and the assignment raises
' an error that errore handles.
salta:              mem_help = Indice * 32
                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                If COM <> "TCP" Then
                    ' Only bytes 0 to 37 are written, so byte 38 is never sent even though the
                    ' fill above sets it.
                    porta_rs232.Write(Help_Stringa_pass, 0, 38)
                    ' presenza_rs232 waits for the serial reply, and then the reply's first byte
                    ' is compared with codice_impianto. With Or, both sides are evaluated. No
                    ' reply or a wrong byte jumps to non_connesso, which stops the whole transfer.
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    ' Over TCP only the result of leggi_socket_TCP is checked. The reply's first
                    ' byte is not compared with codice_impianto.
                    NetStream.Write(Help_Stringa_pass, 0, 38)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                    'se legge con IP
                End If
                ' In the user-only modes, Barra covers 0 to 100 for this loop. In ALL mode, users
                ' take the 0 to 80 band of Barra_Azzera, and later blocks pass the bands above it.
                If TipoSave = "UTENTI-ALL" Or TipoSave = "UTENTI-SEL" Then Aggiorna_Barra(Barra, 0, 100, Indice, Ute_fine)
                If TipoSave <> "UTENTI-ALL" And TipoSave <> "UTENTI-SEL" Then Aggiorna_Barra(Barra_Azzera, 0, 80, Indice, Ute_fine)
                ' Stop_txrx is checked after every frame, so a stop request takes effect between
                ' frames and never in the middle of one.
                If Stop_txrx = True Then GoTo uscita
            Next
        End If

        If TipoSave = "ALL" Then
            ' Five access-time profiles, with 64 data bytes each, go to FEC0, FF00, FF40, FF80 and
            ' FFC0. The address is written into the header before it grows by &H40, so frame
            ' Indice lands at &HFEC0 + Indice*&H40.
            mem_help = &HFEC0
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For Indice = 0 To 4
                ' Time bytes default to 0 and bytes 62 to 69 to 255. A profile slot beyond the
                ' rows of tabella_orario is sent with every time at 0.
                For riga = 6 To 61 : Help_Stringa_pass(riga) = 0 : Next
                For riga = 62 To 70 : Help_Stringa_pass(riga) = 255 : Next
                If Indice <= (tabella_orario.Rows.Count - 1) Then
                    ' The 28 time columns, Lunedi_entrata through Domenica_uscita in the order
                    ' listed, are passed to Inserisci_giorno_profilo at offsets 6 to 60, two
                    ' apart. A null column leaves its zeros in place.
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Lunedi_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 6, tabella_orario.Rows(Indice).Item("Lunedi_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Lunedi_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 8, tabella_orario.Rows(Indice).Item("Lunedi_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Lunedi_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 10, tabella_orario.Rows(Indice).Item("Lunedi_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Lunedi_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 12, tabella_orario.Rows(Indice).Item("Lunedi_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Martedi_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 14, tabella_orario.Rows(Indice).Item("Martedi_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Martedi_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 16, tabella_orario.Rows(Indice).Item("Martedi_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Martedi_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 18, tabella_orario.Rows(Indice).Item("Martedi_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Martedi_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 20, tabella_orario.Rows(Indice).Item("Martedi_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Mercoledi_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 22, tabella_orario.Rows(Indice).Item("Mercoledi_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Mercoledi_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 24, tabella_orario.Rows(Indice).Item("Mercoledi_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Mercoledi_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 26, tabella_orario.Rows(Indice).Item("Mercoledi_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Mercoledi_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 28, tabella_orario.Rows(Indice).Item("Mercoledi_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Giovedi_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 30, tabella_orario.Rows(Indice).Item("Giovedi_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Giovedi_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 32, tabella_orario.Rows(Indice).Item("Giovedi_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Giovedi_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 34, tabella_orario.Rows(Indice).Item("Giovedi_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Giovedi_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 36, tabella_orario.Rows(Indice).Item("Giovedi_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Venerdi_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 38, tabella_orario.Rows(Indice).Item("Venerdi_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Venerdi_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 40, tabella_orario.Rows(Indice).Item("Venerdi_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Venerdi_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 42, tabella_orario.Rows(Indice).Item("Venerdi_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Venerdi_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 44, tabella_orario.Rows(Indice).Item("Venerdi_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Sabato_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 46, tabella_orario.Rows(Indice).Item("Sabato_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Sabato_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 48, tabella_orario.Rows(Indice).Item("Sabato_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Sabato_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 50, tabella_orario.Rows(Indice).Item("Sabato_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Sabato_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 52, tabella_orario.Rows(Indice).Item("Sabato_uscita"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Domenica_entrata")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 54, tabella_orario.Rows(Indice).Item("Domenica_entrata"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Domenica_pausa")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 56, tabella_orario.Rows(Indice).Item("Domenica_pausa"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Domenica_rientro")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 58, tabella_orario.Rows(Indice).Item("Domenica_rientro"))
                    If (IsDBNull(tabella_orario.Rows(Indice).Item("Domenica_uscita")) = False) Then Inserisci_giorno_profilo(Help_Stringa_pass, 60, tabella_orario.Rows(Indice).Item("Domenica_uscita"))
                End If
salta1:             byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                mem_help = mem_help + &H40
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 70)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 70)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                ' The profile block advances Barra_Azzera inside the 70 to 75 band, over five
                ' steps.
                Aggiorna_Barra(Barra_Azzera, 70, 75, Indice, 5)
                If Stop_txrx = True Then GoTo uscita
            Next
            'memorizzo quanto scaricato
            mem_help = &HF9C0
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            For Indice = 0 To 3
                If IsDBNull(tabella_setup.Rows(0)("Password" & Format(Indice + 1, ""))) = False Then
                    If Val(tabella_setup.Rows(0)("Password" & Format(Indice + 1, ""))) <= 999999 Then
                        byte_help_H = tabella_setup.Rows(0)("Password" & Format(Indice + 1, "")) \ 65536
                        byte_help_M = (tabella_setup.Rows(0)("Password" & Format(Indice + 1, "")) Mod 65536) \ 256
                        byte_help_L = (tabella_setup.Rows(0)("Password" & Format(Indice + 1, "")) Mod 65536) Mod 256
                        Help_Stringa_pass(Indice * 3 + 6) = byte_help_H
                        Help_Stringa_pass(Indice * 3 + 7) = byte_help_M
                        Help_Stringa_pass(Indice * 3 + 8) = byte_help_L
                    End If
                End If
            Next
            ' TipoTastiera1 to TipoTastiera8 fill bytes 62 to 69 directly. A null value or a value
            ' outside 0 to 255 raises an error that errore handles.
            Help_Stringa_pass(62) = tabella_setup.Rows(0)("TipoTastiera1")
            Help_Stringa_pass(63) = tabella_setup.Rows(0)("TipoTastiera2")
            Help_Stringa_pass(64) = tabella_setup.Rows(0)("TipoTastiera3")
            Help_Stringa_pass(65) = tabella_setup.Rows(0)("TipoTastiera4")
            Help_Stringa_pass(66) = tabella_setup.Rows(0)("TipoTastiera5")
            Help_Stringa_pass(67) = tabella_setup.Rows(0)("TipoTastiera6")
            Help_Stringa_pass(68) = tabella_setup.Rows(0)("TipoTastiera7")
            Help_Stringa_pass(69) = tabella_setup.Rows(0)("TipoTastiera8")
            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 70)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 70)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If

            If Stop_txrx = True Then GoTo uscita

            'memorizzo quanto scaricato
            mem_help = &HFA00
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For Indice = 0 To 7
                For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
                ' The input description takes up to 30 characters in bytes 6 to 35.
                If (IsDBNull(tabella_sic_ingressi.Rows(Indice).Item("Descrizione")) = False) Then
                    For colonna = 0 To 29
                        If colonna <= (Len(tabella_sic_ingressi.Rows(Indice).Item("Descrizione")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_sic_ingressi.Rows(Indice).Item("Descrizione"))(colonna))
                        End If
                    Next
                End If
                ' Byte 36 flags: for Commutato and Bilanciato, bits 0 and 1 copy Abilita_mex_on
                ' and Abilita_mex_off, and Bilanciato also sets bit 2 when either is on. Analogico
                ' sets only bit 3. Any other type leaves the low bits at 0.
                Help_Stringa_pass(36) = 0
                Select Case tabella_IN.Rows(Indice).Item("Ingresso_tipo")
                    Case "Commutato"
                        If tabella_IN.Rows(Indice).Item("Abilita_mex_on") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H1
                        If tabella_IN.Rows(Indice).Item("Abilita_mex_off") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H2
                    Case "Bilanciato"
                        If tabella_IN.Rows(Indice).Item("Abilita_mex_on") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H1
                        If tabella_IN.Rows(Indice).Item("Abilita_mex_off") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H2
                        If (tabella_IN.Rows(Indice).Item("Abilita_mex_on") = True) Or (tabella_IN.Rows(Indice).Item("Abilita_mex_off") = True) Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H4
                    Case "Analogico"
                        Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H8
                End Select
                ' Bits 4 to 7 (Invio_Out2, Invio_Out1, Invio_fonia, Invio_Mex) are set only when
                ' at least one message is enabled, for any input type. Example: a Bilanciato input
                ' with Abilita_mex_on and Invio_Mex gives 1 + 4 + 128 = 133.
                If (tabella_IN.Rows(Indice).Item("Abilita_mex_on") = True) Or (tabella_IN.Rows(Indice).Item("Abilita_mex_off") = True) Then
                    If tabella_IN.Rows(Indice).Item("Invio_Out2") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H10
                    If tabella_IN.Rows(Indice).Item("Invio_Out1") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H20
                    If tabella_IN.Rows(Indice).Item("Invio_fonia") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H40
                    If tabella_IN.Rows(Indice).Item("Invio_Mex") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or &H80
                End If
                ' Byte 37 carries Preallarme in bits 5 to 7, Settore1 to Settore4 in bits 0 to 3,
                ' and bit 4 when the input is not Escluso. The Byte shift drops higher bits, so
                ' only a Preallarme of 0 to 7 survives intact. Example: Preallarme 3 with Settore1
                ' and not excluded gives 96 + 1 + 16 = 113.
                Help_Stringa_pass(37) = tabella_IN.Rows(Indice).Item("Preallarme")
                Help_Stringa_pass(37) = Help_Stringa_pass(37) << 5
                If tabella_IN.Rows(Indice).Item("Settore1") = True Then Help_Stringa_pass(37) = Help_Stringa_pass(37) Or &H1
                If tabella_IN.Rows(Indice).Item("Settore2") = True Then Help_Stringa_pass(37) = Help_Stringa_pass(37) Or &H2
                If tabella_IN.Rows(Indice).Item("Settore3") = True Then Help_Stringa_pass(37) = Help_Stringa_pass(37) Or &H4
                If tabella_IN.Rows(Indice).Item("Settore4") = True Then Help_Stringa_pass(37) = Help_Stringa_pass(37) Or &H8
                If tabella_IN.Rows(Indice).Item("Escluso") = False Then Help_Stringa_pass(37) = Help_Stringa_pass(37) Or &H10
                ' Mex_On takes bytes 38 to 47 and Mex_Off takes bytes 48 to 57, ten characters
                ' each. Bytes 58 to 69 stay 255.
                If (IsDBNull(tabella_IN.Rows(Indice).Item("Mex_On")) = False) Then
                    For colonna = 0 To 9
                        If colonna <= (Len(tabella_IN.Rows(Indice).Item("Mex_On")) - 1) Then
                            Help_Stringa_pass(colonna + 38) = Asc((tabella_IN.Rows(Indice).Item("Mex_On"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_IN.Rows(Indice).Item("Mex_Off")) = False) Then
                    For colonna = 0 To 9
                        If colonna <= (Len(tabella_IN.Rows(Indice).Item("Mex_Off")) - 1) Then
                            Help_Stringa_pass(colonna + 48) = Asc((tabella_IN.Rows(Indice).Item("Mex_Off"))(colonna))
                        End If
                    Next
                End If
salta_ing:          byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                mem_help = mem_help + &H40
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 70)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 70)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                ' The input block advances Barra_Azzera inside the 75 to 80 band, over eight
                ' steps.
                Aggiorna_Barra(Barra_Azzera, 75, 80, Indice, 8)
                If Stop_txrx = True Then GoTo uscita
            Next

            ' NUMERI CH GESTORE
            mem_help = &HFC00
            ' Each input gets a 22-byte frame from FC00, growing by &H10, with eight two-byte
            ' entries from its Sms1 to Sms8 columns. Each column value is passed to
            ' Restituisce_IntGSM_da_ID_Peronale, and a result that is not Nothing is stored high
            ' byte first: 300 becomes 1, 44. A Nothing result leaves 255, 255.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 22 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 16
            For Indice = 0 To 7
                For riga = 6 To 22 : Help_Stringa_pass(riga) = 255 : Next
                For colonna = 0 To 7
                    ' The lookup runs twice per entry: once for the Nothing check and once to read
                    ' the value.
                    If IsNothing(PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tabella_IN.Rows(Indice)("Sms" & (colonna + 1).ToString))) = False Then
                        ris_help = PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tabella_IN.Rows(Indice)("Sms" & (colonna + 1).ToString))
                        Help_Stringa_pass(6 + colonna * 2) = ris_help \ 256
                        Help_Stringa_pass(7 + colonna * 2) = ris_help Mod 256
                    End If
                Next

                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                mem_help = mem_help + &H10
                If COM <> "TCP" Then
                    ' Only bytes 0 to 21 go out, so byte 22 of the fill is not sent.
                    porta_rs232.Write(Help_Stringa_pass, 0, 22)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 22)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                Aggiorna_Barra(Barra_Azzera, 80, 85, Indice, 8)
                If Stop_txrx = True Then GoTo uscita
            Next

            'telefoni gsm x ch comandi out
            mem_help = &HFC80
            ' This block has the same layout as the Sms block, built from the Tel1 to Tel8 columns
            ' and starting at FC80. The eight frames end at FD00, where the output frame starts.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 22 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 16
            For Indice = 0 To 7
                For riga = 6 To 22 : Help_Stringa_pass(riga) = 255 : Next
                For colonna = 0 To 7
                    If IsNothing(PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tabella_IN.Rows(Indice)("Tel" & (colonna + 1).ToString))) = False Then
                        ris_help = PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tabella_IN.Rows(Indice)("Tel" & (colonna + 1).ToString))
                        Help_Stringa_pass(6 + colonna * 2) = ris_help \ 256
                        Help_Stringa_pass(7 + colonna * 2) = ris_help Mod 256
                    End If
                Next

                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                mem_help = mem_help + &H10
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 22)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 22)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                Aggiorna_Barra(Barra_Azzera, 85, 90, Indice, 8)
                If Stop_txrx = True Then GoTo uscita
            Next

            ' PARAMETRI GESTORE
            mem_help = &HFD40
            ' One 69-byte frame at FD40 carries 63 data bytes. Gsm_durata_mex_audio below 60 and
            ' Gsm_cicli_chiamata_audio below 5 go to bytes 6 and 7. Null or out-of-range values
            ' leave 255 there. Bytes 8 and 9 are never set and stay 255.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 69 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 63
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            If IsDBNull(tabella_setup.Rows(0).Item("Gsm_durata_mex_audio")) = False Then
                If tabella_setup.Rows(0).Item("Gsm_durata_mex_audio") < 60 Then Help_Stringa_pass(6) = tabella_setup.Rows(0).Item("Gsm_durata_mex_audio")
            End If
            If IsDBNull(tabella_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")) = False Then
                If tabella_setup.Rows(0).Item("Gsm_cicli_chiamata_audio") < 5 Then Help_Stringa_pass(7) = tabella_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")
            End If
            ' Four sector names, up to 12 characters each, start at 10 + Indice*12 and together
            ' cover bytes 10 to 57.
            For Indice = 0 To 3
                If (IsDBNull(tabella_settori.Rows(Indice).Item("Descrizione")) = False) Then
                    For colonna = 0 To 11
                        If colonna <= (Len(tabella_settori.Rows(Indice).Item("Descrizione")) - 1) Then
                            Help_Stringa_pass(colonna + 10 + Indice * 12) = Asc((tabella_settori.Rows(Indice).Item("Descrizione"))(colonna))
                        End If
                    Next
                End If
            Next
            Help_Stringa_pass(58) = tabella_setup.Rows(0).Item("Azione_CodPass1")
            Help_Stringa_pass(59) = tabella_setup.Rows(0).Item("Azione_CodPass2")
            Help_Stringa_pass(60) = tabella_setup.Rows(0).Item("Azione_CodPass3")
            Help_Stringa_pass(61) = tabella_setup.Rows(0).Item("Azione_CodPass4")
            ' Bytes 62 to 65 are sent as 0 instead of the 255 fill.
            Help_Stringa_pass(62) = 0
            Help_Stringa_pass(63) = 0
            Help_Stringa_pass(64) = 0
            Help_Stringa_pass(65) = 0
            'orario x sicurezza
            intestazione_scelta = Tabella_ordinata.Find("ID_Orario_Accessi", tabella_settori.Rows(3).Item("Profilo"))
            If intestazione_scelta > -1 Then
                If intestazione_scelta <= 4 Then
                    Help_Stringa_pass(66) = intestazione_scelta
                End If
            End If
            Help_Stringa_pass(66) = Help_Stringa_pass(66) << 4
            intestazione_scelta = Tabella_ordinata.Find("ID_Orario_Accessi", tabella_settori.Rows(2).Item("Profilo"))
            If intestazione_scelta > -1 Then
                If intestazione_scelta <= 4 Then
                    Help_Stringa_pass(66) = Help_Stringa_pass(66) Or intestazione_scelta
                End If
            End If
            intestazione_scelta = Tabella_ordinata.Find("ID_Orario_Accessi", tabella_settori.Rows(1).Item("Profilo"))
            If intestazione_scelta > -1 Then
                If intestazione_scelta <= 4 Then
                    Help_Stringa_pass(67) = intestazione_scelta
                End If
            End If
            Help_Stringa_pass(67) = Help_Stringa_pass(67) << 4
            intestazione_scelta = Tabella_ordinata.Find("ID_Orario_Accessi", tabella_settori.Rows(0).Item("Profilo"))
            If intestazione_scelta > -1 Then
                If intestazione_scelta <= 4 Then
                    Help_Stringa_pass(67) = Help_Stringa_pass(67) Or intestazione_scelta
                End If
            End If
            If IsDBNull(tabella_setup.Rows(0).Item("Tempo_uscita_settori")) = False Then
                ' Tempo_uscita_settori up to 60 goes to byte 68, and a larger or null value leaves
                ' 255. Only bytes 0 to 68 are written, so byte 69 is not sent.
                If tabella_setup.Rows(0).Item("Tempo_uscita_settori") <= 60 Then Help_Stringa_pass(68) = tabella_setup.Rows(0).Item("Tempo_uscita_settori")
            End If
            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 69)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 69)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If

            If Stop_txrx = True Then GoTo uscita

            'memorizzo quanto scaricato
            mem_help = &HFD00
            ' Outputs 0 and 1 share one 70-byte frame at FD00, with 32 bytes each. The fields are
            ' Mex_Comando (15 characters), Nome_Uscita (15), Timer, and a byte that is 1 only when
            ' Tipo_Id_chiamata is true. Output 0 uses bytes 6 to 37 and output 1 uses bytes 38 to
            ' 69.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            If (IsDBNull(tabella_OUT.Rows(0).Item("Mex_Comando")) = False) Then
                For colonna = 0 To 14
                    If colonna <= (Len(tabella_OUT.Rows(0).Item("Mex_Comando")) - 1) Then
                        Help_Stringa_pass(colonna + 6) = Asc((tabella_OUT.Rows(0).Item("Mex_Comando"))(colonna))
                    End If
                Next
            End If
            If (IsDBNull(tabella_OUT.Rows(0).Item("Nome_Uscita")) = False) Then
                For colonna = 0 To 14
                    If colonna <= (Len(tabella_OUT.Rows(0).Item("Nome_Uscita")) - 1) Then
                        Help_Stringa_pass(colonna + 21) = Asc((tabella_OUT.Rows(0).Item("Nome_Uscita"))(colonna))
                    End If
                Next
            End If
            ' A null Timer leaves 255 in its byte. The same applies to output 1 at byte 68.
            If IsDBNull(tabella_OUT.Rows(0).Item("Timer")) = False Then
                Help_Stringa_pass(36) = tabella_OUT.Rows(0).Item("Timer")
            End If
            Help_Stringa_pass(37) = 0
            If IsDBNull(tabella_OUT.Rows(0).Item("Tipo_Id_chiamata")) = False Then
                If tabella_OUT.Rows(0).Item("Tipo_Id_chiamata") = True Then Help_Stringa_pass(37) = 1
            End If

            If (IsDBNull(tabella_OUT.Rows(1).Item("Mex_Comando")) = False) Then
                For colonna = 0 To 14
                    If colonna <= (Len(tabella_OUT.Rows(1).Item("Mex_Comando")) - 1) Then
                        Help_Stringa_pass(colonna + 38) = Asc((tabella_OUT.Rows(1).Item("Mex_Comando"))(colonna))
                    End If
                Next
            End If
            If (IsDBNull(tabella_OUT.Rows(1).Item("Nome_Uscita")) = False) Then
                For colonna = 0 To 14
                    If colonna <= (Len(tabella_OUT.Rows(1).Item("Nome_Uscita")) - 1) Then
                        Help_Stringa_pass(colonna + 53) = Asc((tabella_OUT.Rows(1).Item("Nome_Uscita"))(colonna))
                    End If
                Next
            End If
            If IsDBNull(tabella_OUT.Rows(1).Item("Timer")) = False Then
                Help_Stringa_pass(68) = tabella_OUT.Rows(1).Item("Timer")
            End If
            Help_Stringa_pass(69) = 0
            If IsDBNull(tabella_OUT.Rows(1).Item("Tipo_Id_chiamata")) = False Then
                If tabella_OUT.Rows(1).Item("Tipo_Id_chiamata") = True Then Help_Stringa_pass(69) = 1
            End If

            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 70)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 70)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If

            ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Red)
            ' Indice still holds 8 from the end of the Tel loop, so the call passes 8 of 8 and
            ' puts the bar at the top of the 90 to 95 band.
            Aggiorna_Barra(Barra_Azzera, 90, 95, Indice, 8)
            If Stop_txrx = True Then GoTo uscita

            ' The whole frame is skipped when there are no administrators, so nothing is written
            ' to F980 in that case. Up to eight administrators' Interno_Gsm numbers go high byte
            ' first into bytes 6 to 21. Rows after the eighth are ignored, and unused positions
            ' stay 255.
            If tabella_admin.Rows.Count > 0 Then
                'telefoni ch admin 
                mem_help = &HF980
                Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 22 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 16
                For riga = 6 To 22 : Help_Stringa_pass(riga) = 255 : Next
                For Indice = 0 To 7
                    If Indice < tabella_admin.Rows.Count Then
                        If IsDBNull(tabella_admin.Rows(Indice).Item("Interno_Gsm")) = False Then
                            ' The value is turned into text by Format and then back into an
                            ' Integer. A value that is not numeric raises an error that errore
                            ' handles.
                            ris_help = Format(tabella_admin.Rows(Indice).Item("Interno_Gsm"), "")
                            If ris_help > -1 Then
                                Help_Stringa_pass(6 + Indice * 2) = ris_help \ 256
                                Help_Stringa_pass(7 + Indice * 2) = ris_help Mod 256
                            End If
                        End If
                    End If
                Next
                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 22)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 22)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If

            End If

            If Stop_txrx = True Then GoTo uscita

            'mex service
            mem_help = &HF580
            ' Twenty service messages go in 38-byte frames from F580, growing by &H20, which ends
            ' exactly at F800 where the next block starts. Messaggio fills bytes 6 to 35 with up
            ' to 30 characters.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 38 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = &H20
            For Indice = 0 To 19
                For riga = 6 To 37 : Help_Stringa_pass(riga) = 255 : Next
                If (IsDBNull(tabella_mex_service.Rows(Indice).Item("Messaggio")) = False) Then
                    For colonna = 0 To 29
                        If colonna <= (Len(tabella_mex_service.Rows(Indice).Item("Messaggio")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_mex_service.Rows(Indice).Item("Messaggio"))(colonna))
                        End If
                    Next
                End If

                'gestione telefoni x ch mex pre codifica 255 no abilitato 1 abilitato
                Help_Stringa_pass(36) = 0
                ' Byte 36 gets bit n-1 for each TelN that is set. True converts to -1 as a number,
                ' so True And 4 is 4. Example: Tel1 and Tel3 give 5. Byte 37 stays 255.
                If tabella_mex_service.Rows(Indice).Item("Tel1") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel1") And 1)
                If tabella_mex_service.Rows(Indice).Item("Tel2") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel2") And 2)
                If tabella_mex_service.Rows(Indice).Item("Tel3") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel3") And 4)
                If tabella_mex_service.Rows(Indice).Item("Tel4") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel4") And 8)
                If tabella_mex_service.Rows(Indice).Item("Tel5") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel5") And 16)
                If tabella_mex_service.Rows(Indice).Item("Tel6") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel6") And 32)
                If tabella_mex_service.Rows(Indice).Item("Tel7") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel7") And 64)
                If tabella_mex_service.Rows(Indice).Item("Tel8") = True Then Help_Stringa_pass(36) = Help_Stringa_pass(36) Or (tabella_mex_service.Rows(Indice).Item("Tel8") And 128)

                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 38)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 38)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Red)
                ' The service messages advance Barra_Azzera inside the 95 to 98 band, over 19
                ' steps.
                Aggiorna_Barra(Barra_Azzera, 95, 98, Indice, 19)

                mem_help = mem_help + &H20
                If Stop_txrx = True Then GoTo uscita
            Next

            If Stop_txrx = True Then GoTo uscita

            'mex service interne 2 out 0 min 1 lettory e attivatore
            mem_help = &HF800
            ' Rows 2 and 3 of tabella_OUT go to F800 and F820. Each has Mex_Comando in bytes 6 to
            ' 20 and Nome_Uscita in bytes 21 to 35, with bytes 36 and 37 left at 255. Rows 0 and 1
            ' were already sent in the FD00 frame.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 38 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = &H20
            For Indice = 2 To 3
                For riga = 6 To 37 : Help_Stringa_pass(riga) = 255 : Next
                If (IsDBNull(tabella_OUT.Rows(Indice).Item("Mex_Comando")) = False) Then
                    For colonna = 0 To 14
                        If colonna <= (Len(tabella_OUT.Rows(Indice).Item("Mex_Comando")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_OUT.Rows(Indice).Item("Mex_Comando"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_OUT.Rows(Indice).Item("Nome_Uscita")) = False) Then
                    For colonna = 0 To 14
                        If colonna <= (Len(tabella_OUT.Rows(Indice).Item("Nome_Uscita")) - 1) Then
                            Help_Stringa_pass(colonna + 21) = Asc((tabella_OUT.Rows(Indice).Item("Nome_Uscita"))(colonna))
                        End If
                    Next
                End If
                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 38)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 38)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                mem_help = mem_help + &H20
                If Stop_txrx = True Then GoTo uscita
            Next

            If Stop_txrx = True Then GoTo uscita

            'mex service interne 8 myself
            mem_help = &HF840
            ' Ten internal-action messages go from F840, growing by &H20, and end at F980 where
            ' the administrator frame sits. Messaggio and Nome_Out take 15 characters each. Tipo
            ' and Periferica go to bytes 36 and 37 and must fit in a Byte.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 38 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = &H20
            For Indice = 0 To 9
                For riga = 6 To 37 : Help_Stringa_pass(riga) = 255 : Next
                If (IsDBNull(tabella_mex_azioni_interne.Rows(Indice).Item("Messaggio")) = False) Then
                    For colonna = 0 To 14
                        If colonna <= (Len(tabella_mex_azioni_interne.Rows(Indice).Item("Messaggio")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_mex_azioni_interne.Rows(Indice).Item("Messaggio"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_mex_azioni_interne.Rows(Indice).Item("Nome_Out")) = False) Then
                    For colonna = 0 To 14
                        If colonna <= (Len(tabella_mex_azioni_interne.Rows(Indice).Item("Nome_Out")) - 1) Then
                            Help_Stringa_pass(colonna + 21) = Asc((tabella_mex_azioni_interne.Rows(Indice).Item("Nome_Out"))(colonna))
                        End If
                    Next
                End If
                Help_Stringa_pass(36) = (tabella_mex_azioni_interne.Rows(Indice).Item("Tipo"))
                Help_Stringa_pass(37) = (tabella_mex_azioni_interne.Rows(Indice).Item("Periferica"))
                byte_help_H = mem_help \ 256
                byte_help_L = mem_help Mod 256
                Help_Stringa_pass(3) = byte_help_H
                Help_Stringa_pass(4) = byte_help_L
                If COM <> "TCP" Then
                    porta_rs232.Write(Help_Stringa_pass, 0, 38)
                    If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
                Else
                    NetStream.Write(Help_Stringa_pass, 0, 38)
                    If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
                End If
                ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Red)
                Aggiorna_Barra(Barra_Azzera, 98, 100, Indice, 9)
                mem_help = mem_help + &H20
                If Stop_txrx = True Then GoTo uscita
            Next

            'numeri credito gestore ID A 4 dati

            'numeri gestore   admin x mex e controllo credito 

            mem_help = &HFD80
            ' One 70-byte frame at FD80 holds Numero_ric_credito in bytes 6 to 21 and
            ' Mex_richiesta_credito, up to 32 characters, in bytes 38 to 69. Bytes 22 to 37 stay
            ' 255. With no operator row the frame is still sent, filled entirely with 255.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            If tabella_gestori.Rows.Count > 0 Then
                If (IsDBNull(tabella_gestori.Rows(0).Item("Numero_ric_credito")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Numero_ric_credito")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_gestori.Rows(0).Item("Numero_ric_credito"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Mex_richiesta_credito")) = False) Then
                    For colonna = 0 To 31
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Mex_richiesta_credito")) - 1) Then
                            Help_Stringa_pass(colonna + 38) = Asc((tabella_gestori.Rows(0).Item("Mex_richiesta_credito"))(colonna))
                        End If
                    Next
                End If
            End If
            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 70)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 70)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If

            If Stop_txrx = True Then GoTo uscita

            'numeri gestore   admin x mex e controllo credito 
            mem_help = &HFDC0
            ' FDC0 holds four numbers of up to 16 characters each: Numero_Amministratore at byte
            ' 6, then Numero_centro_mes1, Numero_centro_mes2 and Numero_centro_mes3 at bytes 22,
            ' 38 and 54.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            If tabella_gestori.Rows.Count > 0 Then
                If (IsDBNull(tabella_gestori.Rows(0).Item("Numero_Amministratore")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Numero_Amministratore")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_gestori.Rows(0).Item("Numero_Amministratore"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes1")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Numero_centro_mes1")) - 1) Then
                            Help_Stringa_pass(colonna + 22) = Asc((tabella_gestori.Rows(0).Item("Numero_centro_mes1"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes2")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Numero_centro_mes2")) - 1) Then
                            Help_Stringa_pass(colonna + 38) = Asc((tabella_gestori.Rows(0).Item("Numero_centro_mes2"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Numero_centro_mes3")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Numero_centro_mes3")) - 1) Then
                            Help_Stringa_pass(colonna + 54) = Asc((tabella_gestori.Rows(0).Item("Numero_centro_mes3"))(colonna))
                        End If
                    Next
                End If
            End If
            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 70)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 70)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If

            If Stop_txrx = True Then GoTo uscita

            'numeri gestore   apn x internet 
            mem_help = &HFE00
            ' FE00 holds Apn, up to 32 characters in bytes 6 to 37, Apn_User in bytes 38 to 53,
            ' and Apn_Pass in bytes 54 to 69. This is the last frame of ALL mode.
            Help_Stringa_pass(0) = codice_impianto : Help_Stringa_pass(1) = 70 : Help_Stringa_pass(2) = 2 : Help_Stringa_pass(5) = 64
            For riga = 6 To 69 : Help_Stringa_pass(riga) = 255 : Next
            If tabella_gestori.Rows.Count > 0 Then
                If (IsDBNull(tabella_gestori.Rows(0).Item("Apn")) = False) Then
                    For colonna = 0 To 31
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Apn")) - 1) Then
                            Help_Stringa_pass(colonna + 6) = Asc((tabella_gestori.Rows(0).Item("Apn"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Apn_User")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Apn_User")) - 1) Then
                            Help_Stringa_pass(colonna + 38) = Asc((tabella_gestori.Rows(0).Item("Apn_User"))(colonna))
                        End If
                    Next
                End If
                If (IsDBNull(tabella_gestori.Rows(0).Item("Apn_Pass")) = False) Then
                    For colonna = 0 To 15
                        If colonna <= (Len(tabella_gestori.Rows(0).Item("Apn_Pass")) - 1) Then
                            Help_Stringa_pass(colonna + 54) = Asc((tabella_gestori.Rows(0).Item("Apn_Pass"))(colonna))
                        End If
                    Next
                End If
            End If
            byte_help_H = mem_help \ 256
            byte_help_L = mem_help Mod 256
            Help_Stringa_pass(3) = byte_help_H
            Help_Stringa_pass(4) = byte_help_L
            If COM <> "TCP" Then
                porta_rs232.Write(Help_Stringa_pass, 0, 70)
                If presenza_rs232(3, 2) = False Or Var_instring(0) <> codice_impianto Then GoTo non_connesso
            Else
                NetStream.Write(Help_Stringa_pass, 0, 70)
                If leggi_socket_TCP(3, 2000) = False Then GoTo non_connesso
            End If
        End If

        ' This point is reached only when every frame got a reply and no stop was requested. The
        ' users are reloaded and the grid is rebound with its handlers detached, as at the start.
        If TipoSave = "UTENTI-ALL" Or TipoSave = "UTENTI-SEL" Or TipoSave = "ALL" Then
            RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
            tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
            Utenti.DataSource = tabella_utenti
            Data_Utenti.DataSource = Utenti
            AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
            AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
        End If
' Common exit for success, cancel, stop, failed reply and error. It closes the serial port if it
' is open, hides the progress controls and enables Esci again. A stop request shows its message
' here, and Stop_txrx is reset so the next transfer does not end at once.
uscita:
        If COM <> "TCP" Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
        End If
        Barra.Visible = False
        Barra_download.Visible = False
        Barra_Azzera.Visible = False
        Contatori_utenti.Visible = False
        Label_utenti.Visible = False
        Esci.Enabled = True
        If Stop_txrx = True Then MessaggioComunicazione("Fine Connessione!!! Riprovare", True, True, 2000)
        Stop_txrx = False
        Button_Stop_Sistema.Visible = False
        Exit Sub
' A missing or wrong reply shows the failure message and then takes the common exit. Nothing
' already sent is resent or undone.
non_connesso:
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
        GoTo uscita
errore:
        ' Errors 5 and 57 call Chiudi_Connessioni, and any other error shows its description.
        ' Resume uscita then clears the error and runs the common exit.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume uscita
    End Sub

End Class
