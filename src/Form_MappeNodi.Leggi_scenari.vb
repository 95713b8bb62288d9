' Reads up to 40 scenario slots from one of four sources, selected by Richiesta, and turns them
' into rows of the shared Tab_Azioni_temporanee table, which is then passed to
' Carica_lista_scenario. The three serial sources ("Master-Master", "Master-Nodo" and "Nodo-Nodo")
' use the same pattern: open porta_rs232, check a handshake, send one memory-read frame per
' 64-byte slot, then decode the reply from var_instring. "DATABASE" reads the same information
' from ScenariTableAdapter and Elenco_ScenariTableAdapter instead. Each used slot gives one header
' row, followed by up to ten action rows that share its ID_Azione_Scenario. Every exit passes
' through fine_senza_chiusura, which hides the progress controls and closes the port for serial
' requests.
Partial Public Class Form_MappeNodi
    Inherits Form

    Private Sub Leggi_set_scenari(ByVal Richiesta As String, _
                             ByVal Numero_nodo As Integer, _
                             ByVal Indirizzo_App As Integer, _
                             ByVal tipo_app As String)

        ' Any runtime error, such as the port failing to open, an Integer above 255 stored into a
        ' Byte, or a missing DataTable row, jumps to errore_rx_seriale. That handler shows the
        ' message and resumes at the cleanup, so Carica_lista_scenario is skipped and the list
        ' keeps what it showed before.
        On Error GoTo errore_rx_seriale

        Dim i As Integer
        Dim j As Integer
        Dim Inizio_memoria As Integer
        ' Holds the outgoing frame. Only the first 1 to 8 bytes are ever filled and written, and
        ' each Write call passes an explicit length, so stale bytes beyond that length are never
        ' sent.
        Dim var_tx(100) As Byte
        ' The shared field is replaced on every call, so rows from an earlier reading never mix
        ' with this one. Carica_lista_scenario receives this new instance at the end.
        Tab_Azioni_temporanee = New DataTable()
        Dim risposta As Byte
        Dim scenario As Integer
        Dim stringa_lettura As String
        Dim ora As String

        ' Azione scenario
        Dim nodo_periferica_scenario As Integer
        Dim tipo_periferica_scenario As Integer
        Dim Tipo_periferica As String
        Dim dato_H_scenario As Integer
        Dim dato_L_scenario As Integer
        Dim Orario_scenario As Long
        Dim Riga As DataRow
        Dim Colonna As DataColumn
        Dim set_scenario As String

        Dim Tab As DataTable
        Dim Tab_InUse As DataTable

        ' Set to True only for a LAN master at address 252. In that case each slot read waits for
        ' an extra 7-byte reply before the 67-byte data reply.
        Dim Rx_Wait_Master As Boolean = False

        'CREO LA COLONNA ID
        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.Int32")
        Colonna.ColumnName = "ID_Azione_Scenario"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Descrizione"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Classe"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo1"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Abilita_Badge"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo2"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo3"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn()
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "SetTime"
        Tab_Azioni_temporanee.Columns.Add(Colonna)

        ' Any other Richiesta value matches no Case, so an empty table is loaded into the list and
        ' the port is closed if it is open.
        Select Case Richiesta

            Case "Master-Master"

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "

                If tipo_app = "Master Lan" And Indirizzo_App = 252 Then
                    Rx_Wait_Master = True
                End If

                ' The port is opened only when needed. It is closed again in the cleanup for every
                ' request except "DATABASE", including requests that failed.
                If Not porta_rs232.IsOpen Then
                    porta_rs232.Open()
                End If

                ' This is a one-byte handshake sent before the slot reads. The checks after it
                ' read var_instring(0) and var_instring(1) and require &HFA followed by &H3; any
                ' other pair aborts with the same message as a timeout.
                var_tx(0) = &H66   'tipo richiesta
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(var_tx, 0, 1)

                If Not presenza_rs232(3, 5) Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If

                'controllo se il codice ricevuto è corretto
                If var_instring(0) <> &HFA Or var_instring(1) <> &H3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If

                ' Forty slots, numbered 0 to 39, are read one at a time, one request and one reply
                ' each. The header row stores slot+1, so IDs run from 1 to 40.
                For scenario = 0 To 39

                    ' Each slot is 64 bytes and the address is sent high byte first. For example,
                    ' slot 1 gives 16000 + 64 = 16064, which is sent as 62 (16064 \ 256) and 192
                    ' (16064 Mod 256). Slot 39 ends at 18559.
                    Inizio_memoria = 16000 + scenario * 64  'inizio della memoria sul master
                    var_tx(0) = &HFD    'tipo nodo
                    ' The count byte equals the number of bytes actually written (6). The other
                    ' two serial branches keep the same rule with 8 and 7 bytes.
                    var_tx(1) = &H6    'n byte
                    ' Indirizzo_App goes into a Byte, so a value above 255 raises an overflow and
                    ' ends in the error handler.
                    var_tx(2) = Indirizzo_App 'indirizzo del nodo sorgente
                    var_tx(3) = &H55 'richiede risposta al nodo destinatario
                    var_tx(4) = Inizio_memoria \ &H100
                    var_tx(5) = Inizio_memoria Mod &H100


                    ' The input buffer is cleared before each request so that the bytes read next
                    ' belong to this slot's reply, not to leftovers from the previous slot or the
                    ' handshake.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(var_tx, 0, 6)

                    If Rx_Wait_Master = True Then
                        'Il msg di risposta non è ancora arrivato dopo questo intervallo, lo riconosco quando arriverà e lo ignoro.
                        If Not presenza_rs232(7, 2) Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo fine_senza_chiusura
                        End If
                    End If

                    ' The 67-byte reply is read by fixed offsets: description at 2-17, hour and
                    ' minute at 18-19, day mask at 20, actions at 22-61, status at 62, and flags
                    ' at 63-65.
                    If Not presenza_rs232(67, 2) Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo fine_senza_chiusura
                    End If


                    'elaboro i dati ricevuti
                    stringa_lettura = ""
                    'Verifico se l'azione è libera: Byte 62,bit 0-1-2
                    'c'è libera, non in uso, non attiva
                    If (var_instring(62) And &H7) > 5 Then
                        GoTo azione_libera
                    End If

                    Riga = Tab_Azioni_temporanee.NewRow

                    Riga.Item("ID_Azione_Scenario") = scenario + 1

                    ' Only the 16 bytes at offsets 2-17 are used, and only codes 32 to 125 are
                    ' kept. Any other byte, such as padding, is dropped without a placeholder. If
                    ' none survive, Descrizione stays DBNull.
                    For i = 0 To 15
                        If var_instring(2 + i) > 31 And var_instring(2 + i) < 126 Then
                            stringa_lettura = stringa_lettura & Chr(var_instring(2 + i))
                        End If
                    Next

                    If Len(stringa_lettura) > 0 Then
                        Riga.Item("Descrizione") = stringa_lettura
                    End If

                    'calcolo e trascrivo l'ora di azione scenario
                    ora = "--:--"

                    ' Both bytes must be in range, or the time stays "--:--". For example, hour 7
                    ' and minute 5 give "07:05", while hour 24 or minute 60 gives "--:--". Each
                    ' value is padded to two digits by hand.
                    If var_instring(18) < 24 And var_instring(19) < 60 Then
                        If var_instring(18) < 10 Then
                            ora = "0" & var_instring(18).ToString & ":"
                        Else
                            ora = var_instring(18).ToString & ":"
                        End If

                        If var_instring(19) < 10 Then
                            ora = ora & "0" & var_instring(19).ToString
                        Else
                            ora = ora & var_instring(19).ToString
                        End If
                    End If


                    set_scenario = ""
                    ' Bits 0 to 6 each add one letter or " - ", in the order L M M G V S D. A mask
                    ' of 0, or any value with bit 7 set (128 or more), leaves set_scenario empty.
                    ' For example, &H41 gives " L  -  -  -  -  -  D ".
                    If var_instring(20) > 0 And var_instring(20) < 128 Then
                        If (var_instring(20) And &H1) Then
                            set_scenario = set_scenario & " L "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H2) Then
                            set_scenario = set_scenario & " M "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H4) Then
                            set_scenario = set_scenario & " M "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H8) Then
                            set_scenario = set_scenario & " G "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H10) Then
                            set_scenario = set_scenario & " V "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H20) Then
                            set_scenario = set_scenario & " S "
                        Else
                            set_scenario = set_scenario & " - "
                        End If

                        If (var_instring(20) And &H40) Then
                            set_scenario = set_scenario & " D "
                        Else
                            set_scenario = set_scenario & " - "
                        End If
                    End If

                    ' Time and day mask are joined with two spaces, for example "07:05   L  -  -
                    ' ...". A slot with no valid time and mask 0 still gets "--:--" followed by
                    ' two spaces.
                    Riga.Item("SetTime") = ora & "  " & set_scenario

                    ' The three status bits that passed the free-slot test (values 0 to 5) are
                    ' what converti_tipo_azione_scenario_stringa receives.
                    Riga.Item("Classe") = converti_tipo_azione_scenario_stringa(var_instring(62) And &H7)

                    'Verifico se l'azione è in esecuzione Byte 62,bit 6 
                    If (var_instring(62) And &H40) Then
                        If (var_instring(62) And &H20) = 0 Then
                            Riga.Item("Campo3") = "Time-OFF"
                        Else
                            Riga.Item("Campo3") = "Time-ON"
                        End If
                    End If

                    'Verifico se invio la richiesta ai nodi  Word 62, bit 7
                    If (var_instring(62) And &H80) Then
                        Riga.Item("Campo2") = "Web"
                    End If


                    Orario_scenario = (var_instring(63) * 65536) + (var_instring(64) * 256) + (var_instring(65))

                    ' Bits 6 and 7 of byte 63 are the password and badge flags. In this branch
                    ' they always yield an ON or OFF text, never an empty cell.
                    If (var_instring(63) And &H40) = 0 Then
                        Riga.Item("Campo1") = "Pass-OFF"   'toggles password disattivata
                    Else
                        Riga.Item("Campo1") = "Pass-ON"  'toggles password attivata
                    End If

                    If (var_instring(63) And &H80) = 0 Then
                        Riga.Item("Abilita_Badge") = "Badge-OFF"
                    Else
                        Riga.Item("Abilita_Badge") = "Badge-ON"
                    End If

                    ' The header row is added before its actions, so in the table each slot's
                    ' header is followed directly by its action rows.
                    Tab_Azioni_temporanee.Rows.Add(Riga)

                    ' stessa sequenza configurazione modificata per il tipo di nodo indicato

                    For j = 0 To 9
                        nodo_periferica_scenario = var_instring(22 + j * 4)
                        tipo_periferica_scenario = var_instring(23 + j * 4)
                        dato_H_scenario = var_instring(24 + j * 4)
                        dato_L_scenario = var_instring(25 + j * 4)

                        ' The row is created before the terminator test. When the terminator is
                        ' found, this row is discarded without being added, so no empty action row
                        ' appears.
                        Riga = Tab_Azioni_temporanee.NewRow
                        Riga.Item("ID_Azione_Scenario") = scenario + 1
                        Riga.Item("Classe") = "Azione-Scen"

                        ' Both bytes must be 255 to end the list; a single 255 is still shown as
                        ' an action. Entries after the terminator are never read.
                        If nodo_periferica_scenario = 255 And tipo_periferica_scenario = 255 Then
                            Exit For
                        End If

                        Tipo_periferica = ""


                        ' Node &HFD marks an entry that targets a node type rather than a single
                        ' node. Its type byte is shown minus &HC0; for example, &HC3 becomes "T-3"
                        ' followed by the converted type name.
                        If nodo_periferica_scenario = &HFD Then

                            Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                            Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica   'tipo di nodo
                            Riga.Item("Campo1") = "T-NODI"   'descrizione del nodo

                        Else

                            ' The node's description comes from the database, keyed by node
                            ' number. If the lookup returns Nothing, the raw number is shown
                            ' between hashes, for example "#12#".
                            If Not IsNothing(NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)) Then
                                Riga.Item("Campo1") = NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)  'descrizione del nodo
                            Else
                                Riga.Item("Campo1") = "#" & Format(nodo_periferica_scenario, "") & "#"
                            End If

                            ' Types &HFB and &HFC, and any type below &HC0, are looked up as a
                            ' peripheral of this node in the database, which also supplies its
                            ' type. Types from &HC0 upward, other than those two, are treated like
                            ' the &HFD case: type code minus &HC0.
                            If tipo_periferica_scenario = &HFB Or tipo_periferica_scenario = &HFC Or tipo_periferica_scenario < &HC0 Then

                                If Not IsNothing(PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario)) Then
                                    Riga.Item("Descrizione") = PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario) 'descrizione della periferica
                                Else
                                    Riga.Item("Descrizione") = "#" & Format(tipo_periferica_scenario, "") & "#"
                                End If

                                Tipo_periferica = PerifericheTableAdapter.Estrai_Tipo(tipo_periferica_scenario, nodo_periferica_scenario) 'tipo della periferica

                            Else

                                Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                                Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica  'tipo di nodo
                            End If
                        End If

                        ' The type name selects how the two data bytes are converted to text. If
                        ' no type name was found, both bytes are shown raw between hashes, for
                        ' example "#3#" and "#0#".
                        If Tipo_periferica <> "" Then
                            Riga.Item("Campo2") = converti_dato_h_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario)
                            Riga.Item("Campo3") = converti_dato_l_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario, dato_L_scenario)
                        Else
                            Riga.Item("Campo2") = "#" & dato_H_scenario.ToString & "#"
                            Riga.Item("Campo3") = "#" & dato_L_scenario.ToString & "#"
                        End If

                        Tab_Azioni_temporanee.Rows.Add(Riga)
                    Next
' Both free slots and read slots reach this label, so the progress update runs once for each of
' the 40 slots.
azione_libera:
                    Aggiorna_Barra(Barra_par, 0, 100, scenario, 39)
                Next

                ' Only addresses 250 and 252 set this label. Any other address leaves the text
                ' from the previous reading.
                If Indirizzo_App = 250 Then
                    Label_letti_scenari.Text = "Lista SCENARI dal Master"
                End If

                If Indirizzo_App = 252 Then
                    Label_letti_scenari.Text = "Lista SCENARI dal WebServer"
                End If


            ' In this branch the master forwards the read to node Numero_nodo. The handshake is
            ' the same as "Master-Master", but the frame, memory area and reply layout differ.
            Case "Master-Nodo" 'tipo di lettura diversa

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "

                If Not porta_rs232.IsOpen Then
                    porta_rs232.Open()
                End If

                var_tx(0) = &H66   'tipo richiesta

                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(var_tx, 0, 1)

                If Not presenza_rs232(3, 5) Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If

                'controllo se il codice ricevuto è corretto
                If var_instring(0) <> &HFA Or var_instring(1) <> &H3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If

                For scenario = 0 To 39

                    ' Slot 0 starts at 23168, which is sent as 90 and 128. Slot 39 starts at 25664
                    ' (100 and 64) and its 64 bytes end at 25727.
                    Inizio_memoria = 23168 + scenario * 64 'dal byte 23168
                    var_tx(0) = &HFD    'tipo nodo
                    ' The frame is 8 bytes: header and count, a fixed source &HFA, a command byte,
                    ' the target node, and then the two address bytes.
                    var_tx(1) = &H8    'n byte
                    var_tx(2) = &HFA 'indirizzo del nodo sorgente
                    var_tx(3) = &HB4 'istruzione di lettura dati da Eeprom cliente
                    ' Numero_nodo goes into a Byte, so a value above 255 raises an overflow and
                    ' ends in the error handler.
                    var_tx(4) = Numero_nodo
                    var_tx(5) = &H40 'richiede risposta al nodo destinatario
                    var_tx(6) = Inizio_memoria \ &H100
                    var_tx(7) = Inizio_memoria Mod &H100


                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(var_tx, 0, 8)

                    ' This reply is 72 bytes with a different layout from the master reply: flags
                    ' at 7-9, status at 11, description at 12-27, and actions at 28-67. There is
                    ' no time or day-mask byte, so SetTime stays DBNull in this branch.
                    If Not presenza_rs232(72, 10) Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo fine_senza_chiusura
                    End If


                    'elaboro i dati ricevuti
                    stringa_lettura = ""

                    'Verifico se l'azione è libera
                    'c'è libera, non in uso, non attiva
                    If (var_instring(11) And &H1F) > 5 Then
                        GoTo azione_libera_1
                    End If

                    Riga = Tab_Azioni_temporanee.NewRow

                    Riga.Item("ID_Azione_Scenario") = scenario + 1

                    For i = 0 To 15
                        If var_instring(12 + i) > 31 And var_instring(12 + i) < 126 Then
                            stringa_lettura = stringa_lettura & Chr(var_instring(12 + i))
                        End If
                    Next

                    If Len(stringa_lettura) > 0 Then
                        Riga.Item("Descrizione") = stringa_lettura
                    End If

                    Riga.Item("Classe") = converti_tipo_azione_scenario_stringa(var_instring(11) And &H1F)

                    'Verifico se l'azione è in esecuzione
                    If (var_instring(11) And &H40) Then
                        Riga.Item("Campo3") = "Time"
                    End If

                    'Verifico se invio la richiesta ai nodi
                    If (var_instring(11) And &H80) Then
                        Riga.Item("Campo2") = "Web"
                    End If

                    Orario_scenario = (var_instring(7) * 65536) + (var_instring(8) * 256) + (var_instring(9))

                    ' With the flag clear, the cell is set to an empty string rather than
                    ' "Pass-OFF". The badge flag below follows the same pattern.
                    If (var_instring(7) And &H40) = 0 Then
                        Riga.Item("Campo1") = ""   'toggles password disattivata
                    Else
                        Riga.Item("Campo1") = "PASS-ATTIVA"  'toggles password attivata
                    End If

                    If (var_instring(7) And &H80) = 0 Then
                        Riga.Item("Abilita_Badge") = ""
                    Else
                        Riga.Item("Abilita_Badge") = "BADGE-ATTIVO"
                    End If

                    Tab_Azioni_temporanee.Rows.Add(Riga)

                    ' stessa sequenza configurazione modificata per il tipo di nodo indicato

                    For j = 0 To 9
                        nodo_periferica_scenario = var_instring(28 + j * 4)
                        tipo_periferica_scenario = var_instring(29 + j * 4)
                        dato_H_scenario = var_instring(30 + j * 4)
                        dato_L_scenario = var_instring(31 + j * 4)

                        Riga = Tab_Azioni_temporanee.NewRow
                        Riga.Item("ID_Azione_Scenario") = scenario + 1
                        Riga.Item("Classe") = "Azione-Scen"

                        If nodo_periferica_scenario = 255 And tipo_periferica_scenario = 255 Then
                            Exit For
                        End If

                        Tipo_periferica = ""

                        If nodo_periferica_scenario = &HFD Then

                            Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                            Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica   'tipo di nodo
                            Riga.Item("Campo1") = "T-NODI"   'descrizione del nodo

                        Else

                            If Not IsNothing(NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)) Then
                                Riga.Item("Campo1") = NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)  'descrizione del nodo
                            Else
                                Riga.Item("Campo1") = "#" & Format(nodo_periferica_scenario, "") & "#"
                            End If

                            If tipo_periferica_scenario = &HFB Or tipo_periferica_scenario = &HFC Or tipo_periferica_scenario < &HC0 Then

                                If Not IsNothing(PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario)) Then
                                    Riga.Item("Descrizione") = PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario) 'descrizione della periferica
                                Else
                                    Riga.Item("Descrizione") = "#" & Format(tipo_periferica_scenario, "") & "#"
                                End If

                                Tipo_periferica = PerifericheTableAdapter.Estrai_Tipo(tipo_periferica_scenario, nodo_periferica_scenario) 'tipo della periferica

                            Else

                                Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                                Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica  'tipo di nodo

                            End If
                        End If

                        If Tipo_periferica <> "" Then
                            Riga.Item("Campo2") = converti_dato_h_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario)
                            Riga.Item("Campo3") = converti_dato_l_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario, dato_L_scenario)
                        Else
                            Riga.Item("Campo2") = "#" & dato_H_scenario.ToString & "#"
                            Riga.Item("Campo3") = "#" & dato_L_scenario.ToString & "#"
                        End If

                        Tab_Azioni_temporanee.Rows.Add(Riga)
                    Next
azione_libera_1:
                    Aggiorna_Barra(Barra_par, 0, 100, scenario, 39)
                Next


                ' This label is set unconditionally, unlike the master branch, and shows the node
                ' number.
                Label_letti_scenari.Text = "Lista SCENARI dal NODO - " & Format(Numero_nodo, "")


            ' In this branch the PC talks to node Numero_nodo directly. Every frame carries an XOR
            ' checksum, and the handshake is done by presenza_rs232_nodo instead of the &H66 byte.
            Case "Nodo-Nodo"

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "

                If Not porta_rs232.IsOpen Then
                    porta_rs232.Open()
                End If

                If presenza_rs232_nodo(Numero_nodo) = False Then
                    MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If


                'controllo se il codice ricevuto è corretto
                If var_instring(0) <> Numero_nodo Or var_instring(1) <> &H4 Then
                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                    GoTo fine_senza_chiusura
                End If

                For scenario = 0 To 39

                    ' This uses the same 23168 base and 64-byte stride as "Master-Nodo", but the
                    ' frame has no master header.
                    Inizio_memoria = 23168 + scenario * 64 'dal byte 23168 inizio della memoria utile per scenari
                    var_tx(0) = Numero_nodo    'tipo nodo
                    var_tx(1) = &H7    'n byte
                    var_tx(2) = &H8C 'tipo funzione
                    var_tx(3) = &H40 'indirizzo nodo richiesta
                    var_tx(4) = Inizio_memoria \ &H100 'indirizzo memoria richiesto
                    var_tx(5) = Inizio_memoria Mod &H100

                    ' The checksum is the XOR of bytes 0 to 5 and is sent as byte 6, which is why
                    ' the count byte is 7. For example, node 5 and slot 0 give 05 07 8C 40 5A 80,
                    ' whose XOR is &H14.
                    risposta = 0
                    For i = 0 To 5
                        risposta = risposta Xor var_tx(i)
                    Next
                    var_tx(6) = risposta

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(var_tx, 0, 7)

                    ' The 67-byte reply is laid out as flags at 2-4, status at 6, description at
                    ' 7-22, and actions at 23-62.
                    If Not presenza_rs232(67, 5) Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo fine_senza_chiusura
                    End If


                    'elaboro i dati ricevuti
                    stringa_lettura = ""

                    'Verifico se l'azione è libera
                    'c'è libera, non in uso, non attiva
                    If (var_instring(6) And &H1F) > 5 Then
                        GoTo azione_libera_2
                    End If

                    Riga = Tab_Azioni_temporanee.NewRow

                    Riga.Item("ID_Azione_Scenario") = scenario + 1

                    For i = 0 To 15
                        If var_instring(7 + i) > 31 And var_instring(7 + i) < 126 Then
                            stringa_lettura = stringa_lettura & Chr(var_instring(7 + i))
                        End If
                    Next

                    If Len(stringa_lettura) > 0 Then
                        Riga.Item("Descrizione") = stringa_lettura
                    End If
                    Riga.Item("Classe") = converti_tipo_azione_scenario_stringa(var_instring(6) And &H1F)

                    'Verifico se l'azione è in esecuzione
                    If (var_instring(6) And &H40) Then
                        Riga.Item("Campo3") = "Time"
                    End If

                    'Verifico se invio la richiesta ai nodi
                    If (var_instring(6) And &H80) Then
                        Riga.Item("Campo2") = "Web"
                    End If

                    Orario_scenario = (var_instring(2) * 65536) + (var_instring(3) * 256) + (var_instring(4))

                    If (var_instring(2) And &H40) = 0 Then
                        Riga.Item("Campo1") = ""   'toggles password disattivata
                    Else
                        Riga.Item("Campo1") = "PASS-ATTIVA"  'toggles password attivata
                    End If

                    If (var_instring(2) And &H80) = 0 Then
                        Riga.Item("Abilita_Badge") = ""
                    Else
                        Riga.Item("Abilita_Badge") = "BADGE-ATTIVO"
                    End If

                    Tab_Azioni_temporanee.Rows.Add(Riga)

                    ' stessa sequenza configurazione modificata per il tipo di nodo indicato

                    For j = 0 To 9
                        ' Entry j starts at 23 + 4j, so the ten entries end at byte 62.
                        nodo_periferica_scenario = var_instring(23 + j * 4)
                        tipo_periferica_scenario = var_instring(24 + j * 4)
                        dato_H_scenario = var_instring(25 + j * 4)
                        dato_L_scenario = var_instring(26 + j * 4)

                        Riga = Tab_Azioni_temporanee.NewRow
                        Riga.Item("ID_Azione_Scenario") = scenario + 1
                        Riga.Item("Classe") = "Azione-Scen"

                        If nodo_periferica_scenario = 255 And tipo_periferica_scenario = 255 Then
                            Exit For
                        End If

                        Tipo_periferica = ""
                        If nodo_periferica_scenario = &HFD Then

                            Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                            Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica   'tipo di nodo

                            Riga.Item("Campo1") = "T-NODI"   'descrizione del nodo

                        Else

                            If Not IsNothing(NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)) Then
                                Riga.Item("Campo1") = NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)  'descrizione del nodo
                            Else
                                Riga.Item("Campo1") = "#" & Format(nodo_periferica_scenario, "") & "#"
                            End If

                            If tipo_periferica_scenario = &HFB Or tipo_periferica_scenario = &HFC Or tipo_periferica_scenario < &HC0 Then

                                If Not IsNothing(PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario)) Then
                                    Riga.Item("Descrizione") = PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario) 'descrizione della periferica
                                Else
                                    Riga.Item("Descrizione") = "#" & Format(tipo_periferica_scenario, "") & "#"
                                End If

                                Tipo_periferica = PerifericheTableAdapter.Estrai_Tipo(tipo_periferica_scenario, nodo_periferica_scenario) 'tipo della periferica

                            Else

                                Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                                Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica  'tipo di nodo

                            End If
                        End If

                        If Tipo_periferica <> "" Then
                            Riga.Item("Campo2") = converti_dato_h_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario)
                            Riga.Item("Campo3") = converti_dato_l_stringa(converti_tipo_periferica_value(Tipo_periferica), dato_H_scenario, dato_L_scenario)
                        Else
                            Riga.Item("Campo2") = "#" & dato_H_scenario.ToString & "#"
                            Riga.Item("Campo3") = "#" & dato_L_scenario.ToString & "#"
                        End If

                        Tab_Azioni_temporanee.Rows.Add(Riga)
                    Next

azione_libera_2:
                    ' In this branch the progress update uses 5 and 40 instead of 0 and 39. It
                    ' still runs once per slot, free or not.
                    Aggiorna_Barra(Barra_par, 5, 100, scenario, 40)
                Next

                Label_letti_scenari.Text = "Lista SCENARI dal nodo - " & Format(Numero_nodo, "")

            ' The archive is read from the database only; the serial port is not touched, and the
            ' cleanup does not close it.
            Case "DATABASE"

                Barra_par.Value = 0
                Barra_par.Visible = True

                Label_app_tx_rx.Visible = True
                Nodi_Abilitati_rx.Visible = False
                Nodi_Abilitati_tx.Visible = False

                Label_app_tx_rx.Text = "Preleva Archivio !! "

                ' DoEvents lets the form repaint the bar and label before GetData blocks the UI
                ' thread.
                System.Windows.Forms.Application.DoEvents()

                ' Rows are matched to slots by position: row i becomes ID i+1. The table must have
                ' at least 40 rows; otherwise the index fails and the error handler ends the
                ' reading.
                Tab = ScenariTableAdapter.GetData

                For scenario = 0 To 39
                    ' A DBNull Tipo is not treated as free, so that slot is still listed, with an
                    ' empty Classe.
                    If Not IsDBNull(Tab.Rows(scenario).Item("Tipo")) Then
                        If Tab.Rows(scenario).Item("Tipo") = "Non in Use" Then

                            GoTo azione_libera_3
                        End If
                    End If

                    Riga = Tab_Azioni_temporanee.NewRow
                    Riga.Item("ID_Azione_Scenario") = scenario + 1

                    If Not IsDBNull(Tab.Rows(scenario).Item("Tipo")) Then
                        Riga.Item("Classe") = Tab.Rows(scenario).Item("Tipo")
                    End If

                    If Not IsDBNull(Tab.Rows(scenario).Item("Descrizione")) Then
                        Riga.Item("Descrizione") = Tab.Rows(scenario).Item("Descrizione")
                    End If

                    ' Password, Abilita_Badge, Time, Web and Set1..Set7 must not be null. Comparing
                    ' DBNull with a Boolean raises an error that aborts the whole listing.
                    If Tab.Rows(scenario).Item("Password") = False Then
                        Riga.Item("Campo1") = ""   'toggles password disattivata
                    Else
                        Riga.Item("Campo1") = "PASS-ATTIVA"  'toggles password attivata
                    End If

                    If Tab.Rows(scenario).Item("Abilita_Badge") = False Then
                        Riga.Item("Abilita_Badge") = ""
                    Else
                        Riga.Item("Abilita_Badge") = "BADGE-ATTIVO"
                    End If


                    ' Only when Nodo_selezionato is 250 are the time and the Set1 to Set7 days
                    ' shown. For any other node, only the Time state and the Web flag are shown,
                    ' matching the serial node branches, which have no day mask.
                    If Nodo_selezionato = 250 Then

                        If Not IsDBNull(Tab.Rows(scenario).Item("Orario")) Then

                            ora = "--:--"

                            ' The Orario value is formatted as a 24-hour "HH:mm" string, the same
                            ' shape the serial master branch builds from hour and minute bytes.
                            ora = Format(Tab.Rows(scenario).Item("Orario"), "HH:mm")


                            set_scenario = ""
                            ' Set1 to Set7 produce the same letter order as bits 0 to 6 of the
                            ' master's day mask, so both sources render identical SetTime text.
                            If Tab.Rows(scenario).Item("Set1") = True Then
                                set_scenario = set_scenario & " L "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set2") = True Then
                                set_scenario = set_scenario & " M "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set3") = True Then
                                set_scenario = set_scenario & " M "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set4") = True Then
                                set_scenario = set_scenario & " G "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set5") = True Then
                                set_scenario = set_scenario & " V "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set6") = True Then
                                set_scenario = set_scenario & " S "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            If Tab.Rows(scenario).Item("Set7") = True Then
                                set_scenario = set_scenario & " D "
                            Else
                                set_scenario = set_scenario & " - "
                            End If

                            Riga.Item("SetTime") = ora & "  " & set_scenario

                            ' Time-ON or Time-OFF is written only when Orario is present. A
                            ' scenario without a time keeps Campo3 as DBNull.
                            If Tab.Rows(scenario).Item("Time") = False Then
                                Riga.Item("Campo3") = "Time-OFF"
                            Else
                                Riga.Item("Campo3") = "Time-ON"
                            End If
                        End If

                        If Tab.Rows(scenario).Item("Web") = True Then
                            Riga.Item("Campo2") = "Web"
                        End If

                    Else

                        If Not IsDBNull(Tab.Rows(scenario).Item("Orario")) Then

                            If Tab.Rows(scenario).Item("Time") = False Then
                                Riga.Item("Campo3") = "Time-OFF"
                            Else
                                Riga.Item("Campo3") = "Time-ON"
                            End If
                        End If

                        If Tab.Rows(scenario).Item("Web") = True Then
                            Riga.Item("Campo2") = "Web"
                        End If
                    End If

                    Tab_Azioni_temporanee.Rows.Add(Riga)


                    ' The actions are fetched separately for each listed scenario, using its
                    ' ID_Scenari converted with Val. Free slots skip this query entirely.
                    Tab_InUse = Elenco_ScenariTableAdapter.GetData_Azioni_Scenario(Val(Tab.Rows(scenario).Item("ID_Scenari")))


                    For j = 0 To Tab_InUse.Rows.Count - 1

                        ' This keeps the same limit of ten actions per scenario that the serial
                        ' branches get from their fixed reply layout.
                        If j > 9 Then
                            Exit For
                        End If

                        ' A DBNull node or peripheral defaults to 255. A record where both are
                        ' DBNull therefore acts like the serial terminator and stops the list for
                        ' this scenario.
                        nodo_periferica_scenario = 255
                        tipo_periferica_scenario = 255

                        If Not IsDBNull(Tab_InUse.Rows(j).Item("Nodo")) Then
                            nodo_periferica_scenario = Tab_InUse.Rows(j).Item("Nodo")
                        End If

                        If Not IsDBNull(Tab_InUse.Rows(j).Item("Periferica")) Then
                            tipo_periferica_scenario = Tab_InUse.Rows(j).Item("Periferica")
                        End If

                        Riga = Tab_Azioni_temporanee.NewRow
                        Riga.Item("ID_Azione_Scenario") = scenario + 1
                        Riga.Item("Classe") = "Azione-Scen"

                        If nodo_periferica_scenario = 255 And tipo_periferica_scenario = 255 Then
                            Exit For
                        End If

                        Tipo_periferica = ""


                        If nodo_periferica_scenario = &HFD Then

                            Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                            Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica   'tipo di nodo

                            Riga.Item("Campo1") = "T-NODI"   'descrizione del nodo

                        Else

                            If Not IsNothing(NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)) Then
                                Riga.Item("Campo1") = NodoTableAdapter.Estrai_Descrizione(nodo_periferica_scenario)  'descrizione del nodo
                            Else
                                Riga.Item("Campo1") = "#" & Format(nodo_periferica_scenario, "") & "#"
                            End If

                            If tipo_periferica_scenario = &HFB Or tipo_periferica_scenario = &HFC Or tipo_periferica_scenario < &HC0 Then

                                If Not IsNothing(PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario)) Then
                                    Riga.Item("Descrizione") = PerifericheTableAdapter.EstraiDescrizionePeriferica(tipo_periferica_scenario, nodo_periferica_scenario) 'descrizione della periferica
                                Else
                                    Riga.Item("Descrizione") = "#" & Format(tipo_periferica_scenario, "") & "#"
                                End If

                                ' Unlike the serial branches, the type name here comes from
                                ' converti_tipo_periferica_stringa applied to the raw type, not
                                ' from PerifericheTableAdapter.Estrai_Tipo.
                                Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario)

                            Else

                                Tipo_periferica = converti_tipo_periferica_stringa(tipo_periferica_scenario - &HC0)

                                Riga.Item("Descrizione") = "T-" & Format(tipo_periferica_scenario - &HC0, "") & " " & Tipo_periferica  'tipo di nodo
                            End If
                        End If

                        ' The stored data values are copied as they are, with no type-based
                        ' conversion and no "#n#" fallback, so a DBNull value leaves its cell
                        ' empty.
                        If Not IsDBNull(Tab_InUse.Rows(j).Item("Dato_H")) Then
                            Riga.Item("Campo2") = Tab_InUse.Rows(j).Item("Dato_H")
                        End If

                        If Not IsDBNull(Tab_InUse.Rows(j).Item("Dato_L")) Then
                            Riga.Item("Campo3") = Tab_InUse.Rows(j).Item("Dato_L")
                        End If

                        Tab_Azioni_temporanee.Rows.Add(Riga)

                    Next

azione_libera_3:
                    Aggiorna_Barra(Barra_par, 5, 100, scenario, 40)

                Next

                Label_letti_scenari.Text = "Lista SCENARI in Archivio "

        End Select


        ' This is reached only when the Select finishes normally. Every failure jumps past it, and
        ' an unmatched Richiesta reaches it with an empty table.
        Carica_lista_scenario(Tab_Azioni_temporanee)

fine_senza_chiusura:

        ' This cleanup runs on every path: normal completion, each GoTo after a failed reply, and
        ' Resume from the error handler.
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""

        ' "DATABASE" never opens the port, so only serial requests close it. The port is closed
        ' even after a failure, so the next call starts by opening it again.
        If Richiesta <> "DATABASE" Then
            If porta_rs232.IsOpen Then
                porta_rs232.Close()
            End If
        End If

        Exit Sub

errore_rx_seriale:

        ' Resume fine_senza_chiusura clears the error state before the cleanup runs, so the
        ' cleanup behaves as it does after a GoTo failure.
        MsgBox(Err.Description)

        Resume fine_senza_chiusura

    End Sub

End Class
