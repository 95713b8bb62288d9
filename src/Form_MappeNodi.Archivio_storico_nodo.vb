' Reads a history archive from a node over the serial port, decodes it into a DataTable and shows
' it in the Lista_storico grid; a separate routine asks whether to save the project and exports it
' to a text file. Trasferisci_Archivio_DATABASE drives the transfer: it asks for confirmation,
' does a handshake either through the master ("M/Nodo") or directly with the node ("N/Nodo"), then
' reads 250 pages of eight 8-byte records from the reply buffer Var_instring and appends one row
' per valid record to the shared Tab_Storico_temporanee. When all pages are read it passes the
' table to Carica_lista_Storico with "ArchivioNodo", which sets column order, widths, fonts and
' colours. Throughout the transfer, porta_rs232, the progress bar, the status label and the Esci
' button are shared state that the transfer locks at the start and restores on every exit path.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the given table to Lista_storico and formats its columns. Every column is looked up by
    ''' name, so the table must contain all twelve columns that Trasferisci_Archivio_DATABASE
    ''' creates, or the first missing name raises an error. Richiesta selects one of two layouts.
    ''' Any other string keeps the default column order and widths but still gets the shared
    ''' styling.
    ''' </summary>
    Private Sub Carica_lista_Storico(ByVal Tab_Sinottico_nodo As DataTable, ByVal Richiesta As String)


        ' Any error, such as a missing column name, shows its message and leaves the grid as far
        ' as it had been formatted.
        On Error GoTo Errore

        ' An empty table is not bound; the else branch clears the grid instead.
        If Tab_Sinottico_nodo.Rows.Count > 0 Then
            Lista_storico.DataSource = Tab_Sinottico_nodo
            '   ---------------------------------- disattivo l'ordinamento
            For i = 0 To Lista_storico.Columns.Count - 1
                ' Sorting is turned off on every column, which also keeps the label row that
                ' Trasferisci_Archivio_DATABASE adds first at the top of the grid.
                Lista_storico.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next


            ' DisplayIndex is set in ascending order from 0, so each assignment puts the column in
            ' its final slot even though the grid shifts the other columns as it goes.
            If Richiesta = "ArchivioMaster" Then
                Lista_storico.Columns("Numero_Movimento").DisplayIndex = 0
                Lista_storico.Columns("Data").DisplayIndex = 1
                Lista_storico.Columns("Ora").DisplayIndex = 2
                Lista_storico.Columns("Nodo").DisplayIndex = 3
                Lista_storico.Columns("Descrizione").DisplayIndex = 4
                Lista_storico.Columns("Campo1").DisplayIndex = 5
                Lista_storico.Columns("Campo2").DisplayIndex = 6
                Lista_storico.Columns("Campo3").DisplayIndex = 7
                Lista_storico.Columns("Campo4").DisplayIndex = 8
                Lista_storico.Columns("Campo5").DisplayIndex = 9
                Lista_storico.Columns("Campo6").DisplayIndex = 10
                Lista_storico.Columns("Campo7").DisplayIndex = 11

            End If
            ' This layout shows badge-related Campo1 to Campo4 right after the time, ahead of node
            ' and peripheral details.
            If Richiesta = "ArchivioNodo" Then
                Lista_storico.Columns("Numero_Movimento").DisplayIndex = 0
                Lista_storico.Columns("Data").DisplayIndex = 1
                Lista_storico.Columns("Ora").DisplayIndex = 2
                Lista_storico.Columns("Campo1").DisplayIndex = 3
                Lista_storico.Columns("Campo2").DisplayIndex = 4
                Lista_storico.Columns("Campo3").DisplayIndex = 5
                Lista_storico.Columns("Campo4").DisplayIndex = 6
                Lista_storico.Columns("Nodo").DisplayIndex = 7
                Lista_storico.Columns("Descrizione").DisplayIndex = 8
                Lista_storico.Columns("Campo5").DisplayIndex = 9
                Lista_storico.Columns("Campo6").DisplayIndex = 10
                Lista_storico.Columns("Campo7").DisplayIndex = 11
            End If

            ' Alignment and the bold fonts below apply to both layouts.
            Lista_storico.Columns("Data").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Lista_storico.Columns("Ora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Lista_storico.Columns("Nodo").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Lista_storico.Columns("Descrizione").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Each bold font is built from the grid's own default font family and size, so only
            ' the weight differs from the other columns.
            Lista_storico.Columns("Ora").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo2").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo3").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo4").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo5").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo6").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Campo7").DefaultCellStyle.Font = _
            New Font(Lista_storico.DefaultCellStyle.Font.FontFamily, Lista_storico.DefaultCellStyle.Font.Size, FontStyle.Bold)

            Lista_storico.Columns("Ora").DefaultCellStyle.BackColor = Color.Beige
            Lista_storico.Columns("Ora").DefaultCellStyle.ForeColor = Color.Black

            ' Campo2 to Campo5 are drawn in red and the peripheral description and type (Campo6,
            ' Campo7) in green.
            Lista_storico.Columns("Campo2").DefaultCellStyle.ForeColor = Color.Red
            Lista_storico.Columns("Campo3").DefaultCellStyle.ForeColor = Color.Red
            Lista_storico.Columns("Campo4").DefaultCellStyle.ForeColor = Color.Red
            Lista_storico.Columns("Campo5").DefaultCellStyle.ForeColor = Color.Red
            Lista_storico.Columns("Campo6").DefaultCellStyle.ForeColor = Color.Green
            Lista_storico.Columns("Campo7").DefaultCellStyle.ForeColor = Color.Green

            Lista_storico.Columns("Nodo").HeaderText = "Nodo"


            ' The first three widths are common to both layouts; the rest depend on Richiesta.
            Lista_storico.Columns("Numero_Movimento").Width = 20
            Lista_storico.Columns("Data").Width = 75
            Lista_storico.Columns("Ora").Width = 50

            If Richiesta = "ArchivioMaster" Then
                Lista_storico.Columns("Nodo").Width = 30
                Lista_storico.Columns("Descrizione").Width = 80
                Lista_storico.Columns("Campo1").Width = 50
                Lista_storico.Columns("Campo2").Width = 55
                Lista_storico.Columns("Campo3").Width = 55
                Lista_storico.Columns("Campo4").Width = 55
                Lista_storico.Columns("Campo5").Width = 55
                Lista_storico.Columns("Campo6").Width = 55
                Lista_storico.Columns("Campo7").Width = 55

            End If
            If Richiesta = "ArchivioNodo" Then
                Lista_storico.Columns("Campo1").Width = 50
                Lista_storico.Columns("Campo2").Width = 50
                Lista_storico.Columns("Campo3").Width = 60
                Lista_storico.Columns("Campo4").Width = 40
                Lista_storico.Columns("Nodo").Width = 30
                Lista_storico.Columns("Descrizione").Width = 70
                Lista_storico.Columns("Campo5").Width = 30
                Lista_storico.Columns("Campo6").Width = 70
                Lista_storico.Columns("Campo7").Width = 70
            End If
        Else
            ' Setting DataSource to Nothing empties the grid, so an empty archive leaves no rows
            ' from an earlier read.
            Lista_storico.DataSource = Nothing
        End If
Exit_fuction:
        Exit Sub
' Resuming at Exit_fuction ends the routine after the message, with no retry.
Errore:
        MsgBox(Err.Description)
        Resume Exit_fuction
    End Sub


    ''' <summary>
    ''' Reads the archive of Numero_nodo page by page over porta_rs232 and fills
    ''' Tab_Storico_temporanee, which is rebuilt on every call. Richiesta "M/Nodo" routes each
    ''' request through the master; "N/Nodo" talks to the node directly with a checksummed packet.
    ''' After a failed handshake or a missing reply, the routine shows a message and jumps to
    ''' Exit_Tab. The table is handed to the grid only after all 250 pages are read.
    ''' </summary>
    Private Sub Trasferisci_Archivio_DATABASE(ByVal Richiesta As String, ByVal Numero_nodo As Integer)


        On Error GoTo Errore

        Dim Byte_check As Integer
        Dim Pacchetto(100) As Byte
        Dim Pos_ind As Integer

        '-----------------------------------------------------------
        Tab_Storico_temporanee = New DataTable

        Dim Pos_ind_H As Byte
        Dim Pos_ind_L As Byte
        Dim Utente_ricerca As Integer

        Dim A As Byte
        Dim Data As String
        Dim Data_appoggio As String
        Dim Ora As String
        Dim Contabilizza_loop As Integer
        Dim Tipo_R As Boolean
        Dim V_tmp2 As Byte
        Dim Mese_s As String
        Dim Ora_s As String
        Dim Min_s As String
        Dim Minuti_insert As Integer
        Dim Motivo As Integer
        Dim Ent_Usc As Boolean
        Dim Lav_ass As Boolean
        Dim V_progressivo As Byte
        Dim Primo_ing As Boolean
        Dim Secondo_ing As Boolean
        Dim Vb_tmp1 As Integer
        Dim Vb_tmp2 As Integer
        Dim Riga As DataRow
        Dim Tab_tmp As DataTable
        Dim Riga_N As Integer


        '------------------------ preparo Data-Table -----------------------------

        Dim Colonna As New DataColumn

        ' Every column is typed String; integers assigned later to Campo2 and Campo4 are stored as
        ' their text.
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Numero_Movimento"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Data"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Ora"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo1"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo2"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo3"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo4"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo5"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo6"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo7"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Nodo"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Descrizione"
        Tab_Storico_temporanee.Columns.Add(Colonna)

        '---------------------------------------------------------------------


        Dim Msg_erase As String
        Msg_erase = "Vuoi Leggere l'Archivo ?"   ' Definisci messaggio.
        Dim Stile_erase, Invariabile_erase As Integer
        ' 4 + 32 + 256 is vbYesNo + vbQuestion + vbDefaultButton2, so "No" is the default button.
        Stile_erase = 4 + 32 + 256 ' Definisci pulsanti.
        Invariabile_erase = MsgBox(Msg_erase, Stile_erase, "Decidi") ' Visualizza messaggio nella barra

        ' Only Yes starts the transfer; No shows a cancellation message and falls through to the
        ' cleanup at Exit_Tab.
        Select Case Invariabile_erase
            Case vbNo    ' L'utente ha scelto NO.

                Call MessaggioComunicazione("Operazione Annullata !!!! ", False, True)

            Case vbYes   ' L'utente ha scelto Si.

                '###############################################################################

                Riga = Tab_Storico_temporanee.NewRow
                ' The first row carries column captions rather than data, so Riga_N counts only
                ' decoded records, starting at 1.
                Riga("Numero_Movimento") = "N"
                Riga("Data") = "Data"
                Riga("Ora") = "Ora"
                Riga("Nodo") = "N/N"
                Riga("Descrizione") = "Nodo"
                Riga("Campo1") = DBNull.Value
                Riga("Campo2") = "Badge"
                Riga("Campo3") = "Causale"
                Riga("Campo4") = DBNull.Value
                Riga("Campo5") = "N/P"
                Riga("Campo6") = "Periferica"
                Riga("Campo7") = "Tipo"
                Tab_Storico_temporanee.Rows.Add(Riga)

                '-------------------------------------------- pronti e partenza!!! ---------------------------
                Riga_N = 0
                ' Esci is disabled for the whole transfer and re-enabled only at Exit_Tab.
                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "
                Esci.Enabled = False

                ' The port is opened here and closed at Exit_Tab, whatever path leaves the
                ' routine.
                If porta_rs232.IsOpen = False Then porta_rs232.Open()

                ' Master route: a single request byte is sent, and the reply must begin with &HFA
                ' followed by 3 before any page is requested.
                If Richiesta = "M/Nodo" Then
                    Pacchetto(0) = &H66
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Pacchetto, 0, 1)
                    If presenza_rs232(3, 5) = False Then
                        Call MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Exit_Tab
                    End If
                    ' Either byte differing is enough to abort.
                    If Var_instring(0) <> &HFA Or Var_instring(1) <> 3 Then
                        Call MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Exit_Tab
                    End If
                End If

                ' Direct route: the handshake uses Nodo_selezionato, while the page requests below
                ' use Numero_nodo.
                If Richiesta = "N/Nodo" Then

                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                    If presenza_rs232_nodo(Nodo_selezionato) = False Then
                        Call MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Exit_Tab
                    End If
                    ' The reply must echo the selected node number in its first byte and carry 4
                    ' in its second.
                    If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                        Call MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                        GoTo Exit_Tab
                    End If
                End If

                ' 250 pages of 64 bytes are read, each holding eight 8-byte records, for at most
                ' 2000 records.
                For Pagina = 0 To 249 Step 1
                    ' The address is split into high and low bytes. Example: Pagina 3 gives &HC000
                    ' + 192 = &HC0C0, so both bytes are &HC0. Pagina 249 gives &HFE40, the last
                    ' page start.
                    Pos_ind = &HC000 + Pagina * 64
                    Pos_ind_H = Pos_ind \ &H100
                    Pos_ind_L = Pos_ind Mod &H100

                    If Richiesta = "M/Nodo" Then

                        ' The 8-byte master request carries the node number, &H40 (64, the page
                        ' length) and the page address.
                        Pacchetto(0) = &HFD
                        Pacchetto(1) = &H8
                        Pacchetto(2) = &HFA
                        Pacchetto(3) = &HB4
                        Pacchetto(4) = Numero_nodo
                        Pacchetto(5) = &H40
                        Pacchetto(6) = Pos_ind_H
                        Pacchetto(7) = Pos_ind_L
                        ' Old input is dropped before each write so that Var_instring only holds
                        ' the reply to this request.
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Pacchetto, 0, 8)
                        If presenza_rs232(72, 5) = False Then
                            Call MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                            GoTo Exit_Tab
                        End If

                    End If


                    ' The direct request is 7 bytes: node number, command bytes, length and
                    ' address, then a checksum byte.
                    If Richiesta = "N/Nodo" Then
                        Byte_check = 0
                        Pacchetto(0) = Numero_nodo
                        Pacchetto(1) = &H7
                        Pacchetto(2) = &H8C
                        Pacchetto(3) = &H40
                        Pacchetto(4) = Pos_ind_H
                        Pacchetto(5) = Pos_ind_L
                        ' The checksum is the XOR of bytes 0 to 5. Example: if they were 1, 2 and
                        ' 3 followed by zeros, byte 6 would be 1 Xor 2 Xor 3 = 0.
                        For indice = 0 To 5
                            Byte_check = Byte_check Xor Pacchetto(indice)
                        Next
                        Pacchetto(6) = Byte_check
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Pacchetto, 0, 7)
                        If presenza_rs232(67, 5) = False Then
                            Call MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                            GoTo Exit_Tab
                        End If
                        ' The direct reply's data starts at index 2; shifting it up by 5 puts it
                        ' at index 7, where the master reply has it, so the decoding below serves
                        ' both routes. Copying from the top down moves each byte before it is
                        ' overwritten (index 66 goes to 71 first, index 2 to 7 last).
                        For indice = 66 To 2 Step -1
                            Var_instring(indice + 5) = Var_instring(indice)
                        Next
                    End If


                    ' Record Utente occupies Var_instring(7 + Utente*8) to (14 + Utente*8); for
                    ' Utente 2 that is indices 23 to 30.
                    For Utente = 0 To 7    '<-------------------

                        ' The year is the top 7 bits of the first record byte.
                        A = Var_instring(7 + Utente * 8)
                        A = A And &HFE
                        A = A >> 1

                        ' A year above 99 skips the record without adding a row.
                        If A > 99 Then
                        Else

                            Data_appoggio = "20" + Format(A, "00")
                            ' The month is 4 bits: bit 0 of the first byte becomes the high bit,
                            ' and bits 7 to 5 of the second byte are the low three. Example: bit 0
                            ' set and a second byte of &H2F give 8 Or 1 = 9, formatted "09".
                            A = Var_instring(7 + Utente * 8)
                            A = A And 1
                            V_tmp2 = Var_instring(8 + Utente * 8)
                            V_tmp2 = V_tmp2 And &HE0
                            V_tmp2 = V_tmp2 >> 5
                            A = A << 3
                            A = A Or V_tmp2
                            If A > 12 Then GoTo Utente_non_esistente
                            Mese_s = Format(A, "00")
                            ' The day is the low 5 bits of the second byte, so &H2F gives 15. A
                            ' month or day of 0 passes the checks.
                            A = Var_instring(8 + Utente * 8)
                            A = A And &H1F
                            If A > 31 Then GoTo Utente_non_esistente
                            Data = Format(A, "00") + "/" + Mese_s + "/" + Data_appoggio

                            ' The hour is bits 5 to 1 of the third byte, a value from 0 to 31;
                            ' above 23 skips the record.
                            A = Var_instring(9 + Utente * 8)
                            A = A And &H3E    'Tolgo il 6 bit
                            A = A >> 1
                            If A > 23 Then GoTo Utente_non_esistente
                            Ora_s = Format(A, "00")
                            ' Minutes are 6 bits: bit 0 of the third byte is worth 32, plus bits 7
                            ' to 3 of the fourth. Example: bit 0 set and a fourth byte of &H58
                            ' give 32 + 11 = 43, so "14" and "43" become "14:43".
                            A = Var_instring(9 + Utente * 8)
                            A = A And 1
                            V_tmp2 = Var_instring(10 + Utente * 8)
                            V_tmp2 = V_tmp2 And &HF8
                            V_tmp2 = V_tmp2 >> 3
                            A = A << 5
                            Minuti_insert = A Or V_tmp2
                            If Minuti_insert > 59 Then GoTo Utente_non_esistente
                            Min_s = Format(Minuti_insert, "00")
                            Ora = Ora_s + ":" + Min_s  ' Completa ora di apertura con i minuti

                            ' The badge number is 11 bits: the low 3 bits of the fourth byte times
                            ' 256, plus the fifth byte. Example: 3 and &HE8 give 768 + 232 = 1000.
                            A = Var_instring(10 + Utente * 8)    ' estrazione badge utente
                            A = A And 7 ' tolgo indicativo badge ultimo bit 0
                            V_tmp2 = Var_instring(11 + Utente * 8)
                            Utente_ricerca = A * 256 + V_tmp2
                            '----------------------------------------------------- ricerco accesso casuale
                            Tipo_R = False
                            Primo_ing = False
                            Secondo_ing = False
                            Ent_Usc = False
                            ' In the sixth byte, a clear bit 2 marks a "Lavoro" record, a clear
                            ' bit 1 sets Secondo_ing, and a clear bit 0 marks an entry rather than
                            ' an exit.
                            A = Var_instring(12 + Utente * 8)
                            A = A And 4
                            If A = 0 Then Tipo_R = True
                            A = Var_instring(12 + Utente * 8)
                            A = A And 2
                            If A = 0 Then Secondo_ing = True
                            A = Var_instring(12 + Utente * 8)
                            A = A And 1
                            If A = 0 Then Ent_Usc = True
                            ' The low 6 bits of the seventh byte plus one give Contabilizza_loop,
                            ' 1 to 64. A is left holding this 6-bit value and is tested again
                            ' further down.
                            A = Var_instring(13 + Utente * 8)
                            A = A And &H3F
                            Contabilizza_loop = A + 1
                            '------------------------
                            Vb_tmp1 = Numero_nodo
                            Vb_tmp2 = Var_instring(14 + Utente * 8)
                            ' A peripheral of 255 skips the record only when the requested node is
                            ' also 255.
                            If Vb_tmp1 = 255 And Vb_tmp2 = 255 Then GoTo Utente_non_esistente

                            ' Peripheral 250 gets a fixed "Inviato da PC" description with no
                            ' database lookup.
                            If Vb_tmp2 = 250 Then
                                Riga = Tab_Storico_temporanee.NewRow
                                Riga_N = Riga_N + 1
                                Riga("Numero_Movimento") = Format(Riga_N, "")
                                Riga("Data") = Data
                                Riga("Ora") = Ora
                                Riga("Nodo") = Format(Vb_tmp1, "")
                                Riga("Descrizione") = DBNull.Value
                                Riga("Campo5") = Format(Vb_tmp2, "")
                                Riga("Campo6") = "Inviato da PC"
                                Riga("Campo7") = DBNull.Value
                            Else
                                ' Otherwise node and peripheral descriptions come from the
                                ' database lookup for this peripheral and node.
                                Tab_tmp = PerifericheTableAdapter.Parametri_Nodo_Periferica_Tipo_Get(Vb_tmp2, Vb_tmp1)
                                Riga = Tab_Storico_temporanee.NewRow
                                Riga_N = Riga_N + 1
                                Riga("Numero_Movimento") = Format(Riga_N, "")
                                Riga("Data") = Data
                                Riga("Ora") = Ora

                                ' With no matching row, the numbers are shown wrapped in "#" so
                                ' unknown devices stay visible in the grid.
                                If Tab_tmp.Rows.Count = 0 Then
                                    Riga("Nodo") = Format(Vb_tmp1, "")
                                    Riga("Descrizione") = "#" + Format(Vb_tmp1, "") + "#"
                                    Riga("Campo5") = Format(Vb_tmp2, "")
                                    Riga("Campo6") = "#" + Format(Vb_tmp2, "") + "#"
                                    Riga("Campo7") = DBNull.Value
                                Else
                                    Riga("Nodo") = Format(Vb_tmp1, "")
                                    Riga("Descrizione") = Tab_tmp.Rows(0)("Nodo_Descrizione")
                                    Riga("Campo5") = Format(Vb_tmp2, "")
                                    Riga("Campo6") = Tab_tmp.Rows(0)("Descrizione")
                                    Riga("Campo7") = Tab_tmp.Rows(0)("Tipo")
                                End If
                            End If


                            ' Badge numbers from 2000 to 2047 leave the four badge columns empty.
                            If Utente_ricerca < 2000 Then
                                Riga("Campo2") = Utente_ricerca
                                If Tipo_R = True Then
                                    Riga("Campo3") = "Lavoro"
                                    Riga("Campo4") = Contabilizza_loop
                                    If Ent_Usc = True Then
                                        Riga("Campo1") = "Entrata"
                                    Else
                                        Riga("Campo1") = "Uscita"
                                    End If
                                Else
                                    Riga("Campo3") = "Accessi"
                                    ' A still holds the raw 6-bit count here, so 63 (a count of
                                    ' 64) is shown as "--" for access records.
                                    If A = 63 Then
                                        Riga("Campo4") = "--"
                                    Else
                                        Riga("Campo4") = Contabilizza_loop
                                    End If
                                    Riga("Campo1") = DBNull.Value

                                End If
                            Else
                                ' Without a valid badge, all four badge-related columns stay
                                ' empty.
                                Riga("Campo1") = DBNull.Value
                                Riga("Campo2") = DBNull.Value
                                Riga("Campo3") = DBNull.Value
                                Riga("Campo4") = DBNull.Value
                            End If
                            Tab_Storico_temporanee.Rows.Add(Riga)

                        End If
Utente_non_esistente:

                    Next    '<---------------------
                    ' The progress bar is updated once per page, after all eight records of that
                    ' page.
                    Call Aggiorna_Barra(Barra_par, 0, 90, Pagina, 250)

                Next


                ' Master and direct reads both use the "ArchivioNodo" layout.
                Call Carica_lista_Storico(Tab_Storico_temporanee, "ArchivioNodo")

        End Select
' Every exit path ends here: after cancellation, a failed handshake, a missing reply, an error or
' normal completion. The port is closed and the progress controls and Esci are restored.
Exit_Tab:

        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        Esci.Enabled = True

Exit_function:
        Exit Sub
' Resuming at Exit_Tab rather than exiting directly ensures the port is closed and the form is
' unlocked after an error.
Errore:
        MsgBox(Err.Description)
        Resume Exit_Tab
    End Sub


    ''' <summary>
    ''' Asks whether to save and, on Yes, shows a save dialog and exports the project. Returns True
    ''' only when a file name containing ".txt" is chosen and Esporta_File has been called.
    ''' Panel_Progetto is hidden on No and on a cancelled dialog, but not when the chosen name lacks
    ''' ".txt".
    ''' </summary>
    Private Function Salva_Progetto_elabora(ByVal Richiesta As String) As Boolean
        Dim Invariabile_save As Integer

        Dim Stile_save As Integer, Msg_save As String
        ' vbDefaultButton2 makes No the default answer.
        Stile_save = vbYesNo + vbQuestion + vbDefaultButton2
        Msg_save = "SALVA le modifiche?"   ' Definisci messaggio.
        Invariabile_save = MsgBox(Msg_save, Stile_save, "Decidi") ' Visualizza messaggio nella barra

        ' Yes has an empty branch and falls through to the dialog below; No and Cancel return
        ' False.
        Select Case Invariabile_save
            Case vbYes   ' L'utente ha scelto Si.

            Case vbNo
                Panel_Progetto.Visible = False    ' Esci e basta.
                Return False
            Case vbCancel
                Return False

        End Select

        ' The suggested file name joins the user and application fields with a hyphen.
        Save_File.FileName = Utente_proget.Text + "-" + Applicazione_proget.Text
        Save_File.InitialDirectory = "c:\swvimag\Domotecnico\Proget\Domocontrol"

        Save_File.Filter = "File dati (*.txt)|*.txt"
        Save_File.Title = "Save setup file"

        If (Save_File.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' InStr returns 0 when ".txt" is absent anywhere in the path, and the routine then
            ' returns False without exporting.
            If (InStr(Save_File.FileName, ".txt", ) = 0) Then
                Return False
            Else
                Esporta_File(Save_File.FileName)
                Return True
            End If

        Else
            ' A cancelled dialog returns False by assigning the function name, then hides the
            ' panel.
            Salva_Progetto_elabora = False
            Panel_Progetto.Visible = False  ' se decide di annullare esce fuori
        End If

    End Function

End Class
