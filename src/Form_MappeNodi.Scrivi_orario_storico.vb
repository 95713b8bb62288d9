' Two serial-port exchanges run on this form. The first writes access-time profiles to one node or
' to every existing node. They are sent either through the master, with a framed header, or
' directly node to node, with an XOR checksum. The second pulls the master's history in 125 pages
' of eight records and checks and decodes each record into a text table, which it passes to
' Carica_lista_Storico. Both routines share porta_rs232 and Var_instring, which is read after
' presenza_rs232 succeeds, and they also share the status label and progress bar. Each opens the
' port if needed and leaves through the Fine label, which closes it; any runtime error shows its
' text and resumes at Fine.
Partial Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Richiesta selects the path, "Master-Nodo" or "Nodo-Nodo"; with any other value nothing is
    ''' written to the port. Numero_nodo 251 sends the profiles to every row of Get_Nodi_Esistenti,
    ''' and any other number targets just that node.
    ''' </summary>
    Private Sub Scrivi_Profilo_Orario_Accessi(ByVal Richiesta As String, ByVal Numero_nodo As Integer)
        Dim Indirizzo_I As Integer
        Dim AddHigh As Byte
        Dim AddLow As Byte
        Dim Numero_bytes As Integer
        Dim I As Integer
        Dim J As Integer
        Dim I1 As Integer
        Dim Pos_inizio As Integer

        On Error GoTo errore

        ' One buffer serves every frame: indices 0..71 are used, the header at the front and
        ' profile bytes from Pos_inizio onward.
        Dim Linea_S(100) As Byte

        Dim Tabella_orario_accessi = Orario_AccessiTableAdapter.GetData
        Label_app_tx_rx.Visible = True
        Label_app_tx_rx.Text = "Scrivi Dati !! "

        'controllo su tabella vuota
        If Tabella_orario_accessi.Rows.Count = 0 Then
            MessaggioComunicazione("non esistono profili orario accessi", True, True)
            GoTo Fine
        End If


        'controllo tabella profili orario accessi
        If Tabella_orario_accessi.Rows.Count > 5 Then
            MessaggioComunicazione("consentiti max 4 profili orario accessi", True, True)
            GoTo Fine
        End If

        Dim Tab_Nodi_esistenti = NodoTableAdapter.Get_Nodi_Esistenti
        'numero di nodi variabile (>1 se "tutti i nodi", 1 se "nodo singolo")
        If Numero_nodo = 251 Then
            ' Numero_bytes is the last index for J, so 251 loops once per existing node; with an
            ' empty node table it becomes -1 and no frame is sent.
            Numero_bytes = Tab_Nodi_esistenti.Rows.Count - 1
        Else
            Numero_bytes = 0
        End If

        If Not porta_rs232.IsOpen Then porta_rs232.Open()


        ' Master handshake: the single byte 0x66, and the reply must begin 0xFA, 0x03.
        If Richiesta = "Master-Nodo" Then
            Linea_S(0) = &H66
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Linea_S, 0, 1)

            If Not presenza_rs232(3, 5) Then
                MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                GoTo Fine
            End If

            ' With Or, a mismatch in either byte aborts.
            If Not Var_instring(0) = &HFA Or Not Var_instring(1) = &H3 Then
                MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                GoTo Fine
            End If
            'partendo da 8
            Pos_inizio = 8
        End If


        If Richiesta = "Nodo-Nodo" Then
            Pos_inizio = 6
        End If

        For J = 0 To Numero_bytes

            For I1 = 0 To 4 'per max 4 orario accessi

                'predisposizione array trasmissione
                For I = Pos_inizio To 71
                    ' The tail is refilled with 0xFF on every pass, so bytes from the previous
                    ' profile never leak into this one. Null times and slots beyond the table's
                    ' row count go out as 0xFF.
                    Linea_S(I) = &HFF
                Next

                ' Each profile slot is 64 bytes apart in the device address space, starting at
                ' 31168. For example, I1 = 1 gives 31232, split into AddHigh 122 and AddLow 0.
                Indirizzo_I = 31168 + I1 * 64
                AddHigh = Indirizzo_I \ 256
                AddLow = Indirizzo_I Mod 256

                'se minore di n_max righe della DT
                'predisposizione array trasmissione
                'lunedi
                If I1 <= Tabella_orario_accessi.Rows.Count - 1 Then
                    ' Offsets step by 2, so each time occupies two bytes. Each of seven days has
                    ' four times (entrata, pausa, rientro, uscita), which gives 56 bytes. They end
                    ' at byte 63 on the master path and byte 61 on the node path.
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Lunedi_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio, Tabella_orario_accessi.Rows(I1)("Lunedi_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Lunedi_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 2, Tabella_orario_accessi.Rows(I1)("Lunedi_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Lunedi_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 4, Tabella_orario_accessi.Rows(I1)("Lunedi_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Lunedi_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 6, Tabella_orario_accessi.Rows(I1)("Lunedi_uscita"))

                    'martedi
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Martedi_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 8, Tabella_orario_accessi.Rows(I1)("Martedi_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Martedi_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 10, Tabella_orario_accessi.Rows(I1)("Martedi_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Martedi_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 12, Tabella_orario_accessi.Rows(I1)("Martedi_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Martedi_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 14, Tabella_orario_accessi.Rows(I1)("Martedi_uscita"))

                    'mercoledi
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Mercoledi_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 16, Tabella_orario_accessi.Rows(I1)("Mercoledi_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Mercoledi_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 18, Tabella_orario_accessi.Rows(I1)("Mercoledi_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Mercoledi_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 20, Tabella_orario_accessi.Rows(I1)("Mercoledi_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Mercoledi_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 22, Tabella_orario_accessi.Rows(I1)("Mercoledi_uscita"))

                    'giovedi
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Giovedi_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 24, Tabella_orario_accessi.Rows(I1)("Giovedi_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Giovedi_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 26, Tabella_orario_accessi.Rows(I1)("Giovedi_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Giovedi_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 28, Tabella_orario_accessi.Rows(I1)("Giovedi_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Giovedi_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 30, Tabella_orario_accessi.Rows(I1)("Giovedi_uscita"))

                    'venerdi
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Venerdi_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 32, Tabella_orario_accessi.Rows(I1)("Venerdi_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Venerdi_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 34, Tabella_orario_accessi.Rows(I1)("Venerdi_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Venerdi_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 36, Tabella_orario_accessi.Rows(I1)("Venerdi_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Venerdi_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 38, Tabella_orario_accessi.Rows(I1)("Venerdi_uscita"))

                    'sabato
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Sabato_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 40, Tabella_orario_accessi.Rows(I1)("Sabato_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Sabato_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 42, Tabella_orario_accessi.Rows(I1)("Sabato_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Sabato_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 44, Tabella_orario_accessi.Rows(I1)("Sabato_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Sabato_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 46, Tabella_orario_accessi.Rows(I1)("Sabato_uscita"))

                    'domenica
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Domenica_entrata")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 48, Tabella_orario_accessi.Rows(I1)("Domenica_entrata"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Domenica_pausa")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 50, Tabella_orario_accessi.Rows(I1)("Domenica_pausa"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Domenica_rientro")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 52, Tabella_orario_accessi.Rows(I1)("Domenica_rientro"))
                    If Not IsDBNull(Tabella_orario_accessi.Rows(I1)("Domenica_uscita")) Then Inserisci_giorno_profilo(Linea_S, Pos_inizio + 54, Tabella_orario_accessi.Rows(I1)("Domenica_uscita"))
                End If


                If Richiesta = "Master-Nodo" Then
                    ' Master write frame: 0xFD, length 72, 0xFA, 0xBE, target node, 0x40, then the
                    ' two address bytes; all 72 bytes are sent.
                    Linea_S(0) = &HFD
                    Linea_S(1) = 72
                    Linea_S(2) = &HFA
                    Linea_S(3) = &HBE
                    If Numero_nodo = 251 Then
                        ' The node number comes from the J-th existing-node row; a value that does
                        ' not fit in a Byte raises an error that ends at Fine.
                        Linea_S(4) = Tab_Nodi_esistenti.Rows(J)("Numero")
                    Else
                        Linea_S(4) = Numero_nodo
                    End If
                    Linea_S(5) = &H40 'scrittura nodo
                    Linea_S(6) = AddHigh
                    Linea_S(7) = AddLow
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Linea_S, 0, 72)
                    ' If this node is the last one, a missing reply ends the job. Otherwise Exit
                    ' For drops only this node's remaining profiles, and the outer loop moves on
                    ' to the next node.
                    If Not presenza_rs232(9, 5) Then
                        MessaggioComunicazione("Nodo scollegato o non risponde! Riprovare", True, True)
                        If J = Numero_bytes Then
                            GoTo Fine
                        Else
                            Exit For
                        End If
                    End If

                    ' Byte 7 of the reply must be 0xC8; anything else stops the whole transfer,
                    ' including any nodes still to do.
                    If Not Var_instring(7) = &HC8 Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Fine
                    End If

                End If


                If Richiesta = "Nodo-Nodo" Then
                    ' Presence of Nodo_selezionato is rechecked before every profile, and its
                    ' reply must echo that number followed by 0x04.
                    If Not presenza_rs232_nodo(Nodo_selezionato) Then
                        MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                        GoTo Fine
                    End If

                    If Not Var_instring(0) = Nodo_selezionato Or Not Var_instring(1) = &H4 Then
                        MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                        GoTo Fine
                    End If

                    ' Node frame header: target, length 71, 0x82, 0x40, address high, address low.
                    ' The checksum below covers these bytes, so they must be set before it.
                    Linea_S(0) = Numero_nodo
                    Linea_S(1) = 71
                    Linea_S(2) = &H82
                    Linea_S(3) = &H40
                    Linea_S(4) = AddHigh
                    Linea_S(5) = AddLow

                    Dim Appoggio_1 As Byte = 0
                    ' XOR of bytes 0..69 goes into byte 70, making the 71-byte frame; any change
                    ' to bytes 0..69 after this loop would break it.
                    For I = 0 To 69
                        Appoggio_1 = Appoggio_1 Xor Linea_S(I)
                    Next
                    Linea_S(70) = Appoggio_1

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Linea_S, 0, 71)

                    ' A missing acknowledgement aborts everything rather than skipping to the next
                    ' node as the master path does.
                    If Not presenza_rs232(3, 2) Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Fine
                    End If

                End If

            Next

            'barra progresso x loop esterno
            With Barra_par
                ' Progress is J*100 + I1 out of (Numero_bytes + 1)*100. After a full inner loop I1
                ' is 5, so with three nodes the bar reads 5, 105, 205 of 300.
                Aggiorna_Barra(Barra_par, 0, 100, (J - 0) * 100 + I1, (Numero_bytes - 0 + 1) * 100)
            End With

        Next


' Every abort, normal completion and error arrives here, so the port is always closed and the
' label hidden.
Fine:
        If porta_rs232.IsOpen Then porta_rs232.Close()

        Label_app_tx_rx.Visible = False
        Exit Sub

errore:
        ' After the message, Resume Fine clears the error and runs the common cleanup.
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Asks for confirmation and performs the master handshake. It then requests pages 0..124 and
    ''' keeps each valid eight-byte record as a row of Tab_Storico_temporanee, a form-level table
    ''' replaced on every call.
    ''' </summary>
    Private Sub Archivio_storico_Master()
        On Error GoTo errore

        Dim Linea_S(100) As Byte
        Dim stringa1 As String
        Dim stringa2 As String
        Dim I As Integer
        Dim J As Integer
        Dim JJ As Integer
        Dim Valore_bit As Integer
        Dim Altro_bit As Integer
        Dim Riga As DataRow
        Dim Tabella_app As DataTable
        Dim Numero_movimento As Integer

        '------------------
        'definisco datatable
        Tab_Storico_temporanee = New DataTable

        ' Create Column1.
        Dim Column As DataColumn = New DataColumn()
        ' Every column is String, so the node number and counters are stored as text.
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Numero_Movimento"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Data"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Ora"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo1"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo2"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo3"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo4"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo5"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo6"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Campo7"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Nodo"
        Tab_Storico_temporanee.Columns.Add(Column)

        ' Create next column.
        Column = New DataColumn()
        Column.DataType = System.Type.GetType("System.String")
        Column.ColumnName = "Descrizione"
        Tab_Storico_temporanee.Columns.Add(Column)

        '-------------------

        'prima domanda
        Dim Messaggio = "ATTENZIONE !!!! Vuoi Prelevare i Dati dal Master ?"
        ' DefaultButton2 makes No the default, and No returns before the port is touched.
        Dim Stile = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Dim Risposta_operatore = MsgBox(Messaggio, Stile, "Decidi")
        If Risposta_operatore = MsgBoxResult.No Then
            MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            GoTo Fine
        End If

        'aggiunta riga fittizia tabella
        Riga = Tab_Storico_temporanee.NewRow
        Riga("Numero_Movimento") = "N"
        Riga("Data") = "Data"
        Riga("Ora") = "Ora"
        Riga("Nodo") = "N/N"
        Riga("Descrizione") = "Nodo"
        Riga("Campo1") = "LINE"
        Riga("Campo2") = "AL 1"
        Riga("Campo3") = "AL 2"
        Riga("Campo4") = "AL 3"
        Riga("Campo5") = "AL 4"
        Riga("Campo6") = "US 1"
        Riga("Campo7") = "US 2"
        Tab_Storico_temporanee.Rows.Add(Riga)

        'inizializzaz barra
        Numero_movimento = 0
        Barra_par.Value = 0
        Barra_par.Visible = True

        'prelievo dati dal Master
        Label_app_tx_rx.Visible = True
        Label_app_tx_rx.Text = "Ricevi Dati !! "

        ' Esci is disabled during the transfer and re-enabled only at Fine.
        Esci.Enabled = False

        If Not porta_rs232.IsOpen Then porta_rs232.Open()

        ' Same 0x66 handshake as in the profile write, expecting 0xFA, 0x03.
        Linea_S(0) = &H66
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Linea_S, 0, 1)

        If Not presenza_rs232(3, 5) Then
            MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
            GoTo Fine
        End If

        If Not Var_instring(0) = &HFA Or Not Var_instring(1) = &H3 Then
            MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
            GoTo Fine
        End If
        'fine controllo connessione nodo-master

        'iterazione su ogni pagina (8 mov x pagina)
        For I = 0 To 124
            Linea_S(0) = &HFD
            Linea_S(1) = 5
            Linea_S(2) = &HFA
            Linea_S(3) = &H4B
            Linea_S(4) = I
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Linea_S, 0, 5)

            ' Any page without a reply aborts the whole download, so no list is loaded.
            If Not presenza_rs232(67, 2) Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo Fine
            End If

            For J = 0 To 7
                ' Record J starts at byte 2 + J*8 and holds status, node, year, month, day, hour,
                ' minute and second. A node above 0xF9 or any field out of range skips the record
                ' without adding a row or advancing the counter.
                If Var_instring(3 + J * 8) > &HF9 Or Var_instring(4 + J * 8) > 99 Or _
                    Var_instring(5 + J * 8) > 12 Or Var_instring(6 + J * 8) > 31 Or _
                    Var_instring(7 + J * 8) > 23 Or Var_instring(8 + J * 8) > 59 Or _
                    Var_instring(9 + J * 8) > 59 _
                    Then GoTo errore_campi

                'ora
                stringa1 = ""
                ' The time is built as HH.MM.SS with zero padding; for example, 9, 5, 30 gives
                ' "09.05.30".
                If Var_instring(7 + J * 8) < 10 Then
                    stringa1 = "0" & Var_instring(7 + J * 8).ToString & "."
                Else
                    stringa1 = Var_instring(7 + J * 8).ToString & "."
                End If

                If Var_instring(8 + J * 8) < 10 Then
                    stringa1 = stringa1 & "0" & Var_instring(8 + J * 8).ToString & "."
                Else
                    stringa1 = stringa1 & Var_instring(8 + J * 8).ToString & "."
                End If

                If Var_instring(9 + J * 8) < 10 Then
                    stringa1 = stringa1 & "0" & Var_instring(9 + J * 8).ToString
                Else
                    stringa1 = stringa1 & Var_instring(9 + J * 8).ToString
                End If

                'data
                stringa2 = ""
                ' The date is DD/MM/20YY. Day 3, month 11, year 7 gives "03/11/2007", and year 15
                ' gives "2015".
                If Var_instring(6 + J * 8) < 10 Then
                    stringa2 = "0" & Var_instring(6 + J * 8).ToString & "/"
                Else
                    stringa2 = Var_instring(6 + J * 8).ToString & "/"
                End If

                If Var_instring(5 + J * 8) < 10 Then
                    stringa2 = stringa2 & "0" & Var_instring(5 + J * 8).ToString & "/"
                Else
                    stringa2 = stringa2 & Var_instring(5 + J * 8).ToString & "/"
                End If

                If Var_instring(4 + J * 8) < 10 Then
                    stringa2 = stringa2 & "200" & Var_instring(4 + J * 8).ToString
                Else
                    stringa2 = stringa2 & "20" & Var_instring(4 + J * 8).ToString
                End If

                'ricerca completa tabella nodo
                Tabella_app = NodoTableAdapter.EstraiParametroNodo(Var_instring(3 + J * 8))

                ' The status byte is consumed destructively below, bit by bit.
                Altro_bit = Var_instring(2 + J * 8)

                Riga = Tab_Storico_temporanee.NewRow
                Numero_movimento += 1
                ' The counter advances only for accepted records, so numbering stays contiguous
                ' when records are skipped.
                Riga("Numero_Movimento") = Format(Numero_movimento, "")
                Riga("Data") = stringa2
                Riga("Ora") = stringa1
                Riga("Nodo") = Var_instring(3 + J * 8)
                'ricerca completa tabella nodo
                If Tabella_app.Rows.Count = 0 Then
                    Riga("Descrizione") = "----"
                Else
                    If IsDBNull(Tabella_app.Rows(0)("Descrizione")) Then
                        Riga("Descrizione") = "----"
                    Else
                        Riga("Descrizione") = Tabella_app.Rows(0)("Descrizione")
                    End If
                End If


                ' Bits 0..5 are read least significant first. Bits 0 and 1 fill Campo6 and Campo7
                ' from Out_1 and Out_2, and bits 2..5 fill Campo2..Campo5 from Allarme_1..4. A
                ' clear bit leaves its cell empty. For example, status 37 sets bits 0, 2 and 5.
                For JJ = 0 To 5
                    If Altro_bit Mod 2 = 0 Then
                        Valore_bit = 0
                    Else
                        Valore_bit = 1
                    End If
                    ' Halving with Int shifts right one bit, so after six passes Altro_bit holds
                    ' only status bits 6 and 7.
                    Altro_bit = Int(Altro_bit / 2)
                    Select Case JJ
                        Case 0
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo6") = "Attiva"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Out_1")) Then
                                        Riga("Campo6") = "Attiva"
                                    Else
                                        Riga("Campo6") = Tabella_app.Rows(0)("Out_1")
                                    End If
                                End If
                            End If

                        Case 1
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo7") = "Attiva"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Out_2")) Then
                                        Riga("Campo7") = "Attiva"
                                    Else
                                        Riga("Campo7") = Tabella_app.Rows(0)("Out_2")
                                    End If
                                End If
                            End If
                        Case 2
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo2") = "Allarmato"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Allarme_1")) Then
                                        Riga("Campo2") = "Allarmato"
                                    Else
                                        Riga("Campo2") = Tabella_app.Rows(0)("Allarme_1")
                                    End If
                                End If
                            End If
                        Case 3
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo3") = "Allarmato"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Allarme_2")) Then
                                        Riga("Campo3") = "Allarmato"
                                    Else
                                        Riga("Campo3") = Tabella_app.Rows(0)("Allarme_2")
                                    End If
                                End If
                            End If
                        Case 4
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo4") = "Allarmato"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Allarme_3")) Then
                                        Riga("Campo4") = "Allarmato"
                                    Else
                                        Riga("Campo4") = Tabella_app.Rows(0)("Allarme_3")
                                    End If
                                End If
                            End If
                        Case 5
                            If Valore_bit = 1 Then
                                If Tabella_app.Rows.Count = 0 Then
                                    Riga("Campo5") = "Allarmato"
                                Else
                                    If IsDBNull(Tabella_app.Rows(0)("Allarme_4")) Then
                                        Riga("Campo5") = "Allarmato"
                                    Else
                                        Riga("Campo5") = Tabella_app.Rows(0)("Allarme_4")
                                    End If
                                End If
                            End If
                    End Select
                Next

                Riga("Campo1") = "ON/L"
                ' The row reads OFF/L only when bits 6 and 7 are both set. Status 192 leaves 3 and
                ' gives OFF/L, while 128 leaves 2 and stays ON/L.
                If Altro_bit = 3 Then Riga("Campo1") = "OFF/L"

                Tab_Storico_temporanee.Rows.Add(Riga)

' The label sits at the end of the record loop, so a rejected record jumps straight to the next J,
' and paging continues.
errore_campi:
            Next

            With Barra_par
                ' Progress is the page index out of 124.
                Aggiorna_Barra(Barra_par, 0, 100, I - 0, 124 - 0)
            End With

        Next

        ' This is reached only after all 125 pages succeed; an early exit to Fine skips it, so a
        ' partial table is never loaded into the list.
        Carica_lista_Storico(Tab_Storico_temporanee, "ArchivioMaster")

' Common cleanup restores the port, progress bar, label and exit button after success,
' cancellation, abort or error.
Fine:
        If porta_rs232.IsOpen Then porta_rs232.Close()
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        Esci.Enabled = True

        Exit Sub

errore:
        ' The error text is shown, then cleanup runs through Resume Fine.
        MsgBox(Err.Description)
        Resume Fine
    End Sub


End Class
