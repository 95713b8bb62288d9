' Reads the synoptic actions and node settings from the database, packs them into fixed 64-byte
' records and writes them over the serial port to a master unit or a single node, plus two form
' event handlers. Prepara_Invia_Azioni fills three byte tables owned by the caller, and the two
' Scrivi_Sinottico methods then slice those tables into addressed frames. Every send first opens
' porta_rs232, does a handshake, and then, for each frame, clears the input buffer, writes, and
' waits for a reply through presenza_rs232 before the next frame. Any failed reply or error jumps
' to Fine_invio, which hides the progress controls and closes the port, so blocks already written
' stay written.
Imports System.IO
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the three ByRef tables the caller declares: 50 action rows of 64 bytes, and 20 node
    ''' rows of 64 bytes for settings and for alarm labels. The action rows are built for any
    ''' NodoLetto. The two node tables are filled only when NodoLetto is 250; otherwise they are
    ''' left as the caller passed them. It returns True only when it reaches the end without an
    ''' error.
    ''' </summary>
    Private Function Prepara_Invia_Azioni(ByRef SetNodi_da_inviare(,) As Byte, ByRef AlNodi_etich_da_inviare(,) As Byte, ByRef azioni_da_inviare(,) As Byte, ByVal NodoLetto As Integer) As Boolean
        ' On error the message is shown and False is returned, so callers send nothing.
        On Error GoTo errore
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim Lista_periferiche As DataTable
        Dim Nodi_esistenti As DataTable
        Dim Nodo As Byte
        Dim periferica As Byte
        Dim variabile_long As Long
        Dim Byte_A As Byte
        Dim Byte_B As Byte
        Dim Byte_C As Byte
        Dim stringa_lunga As String
        Dim tipo_pinn As String
        Dim conta_messaggio As Integer
        ' Actions are read filtered by NodoLetto. The list of existing nodes is read on every
        ' call, even though it is only used in the NodoLetto = 250 branch.
        Lista_periferiche = Me.Azioni_SinotticoTableAdapter.Lista_periferiche_tutteGetDataBy(NodoLetto)
        Nodi_esistenti = Me.NodoTableAdapter.Get_Nodi_Esistenti()
        i = 0
        ' Runs exactly 50 times, i = 0 to 49, whatever the row count. Table row i goes to array
        ' row i, so table rows past the 50th are never sent and missing rows become blank slots.
        Do
            ' The row is reset before any check, so a skipped row (null Classe, Nodo or
            ' Periferica, or a value over 253) or a row past the table's end is sent as 64 bytes
            ' of &HFF.
            For j = 0 To 63
                azioni_da_inviare(i, j) = &HFF
            Next
            If i <= Lista_periferiche.Rows.Count - 1 Then
                'Classe
                If IsDBNull(Lista_periferiche.Rows(i).Item("Classe")) Then GoTo PROSSIMA
                'Nodo
                If IsDBNull(Lista_periferiche.Rows(i).Item("Nodo")) Then GoTo PROSSIMA
                If Lista_periferiche.Rows(i).Item("Nodo") > 253 Then GoTo PROSSIMA
                'Periferica
                If IsDBNull(Lista_periferiche.Rows(i).Item("Periferica")) Then GoTo PROSSIMA
                If Lista_periferiche.Rows(i).Item("Periferica") > 253 Then GoTo PROSSIMA
                'tipo e abilitazioni
                variabile_long = 4194303
                'PASSWORD
                If Not IsDBNull(Lista_periferiche.Rows(i).Item("Password")) Then
                    If Lista_periferiche.Rows(i).Item("Password") = True Then
                        variabile_long = variabile_long Or &H400000
                    End If
                End If
                If Not IsDBNull(Lista_periferiche.Rows(i).Item("Abilita_Badge")) Then
                    If Lista_periferiche.Rows(i).Item("Abilita_Badge") = True Then
                        variabile_long = variabile_long Or &H800000
                    End If
                End If
                'TIPO 
                tipo_pinn = Periferica_principale(Lista_periferiche.Rows(i).Item("Tipo"))
                If tipo_pinn = "" Then
                    tipo_pinn = Lista_periferiche.Rows(i).Item("Tipo")
                End If
                ' Splits the 24-bit value high byte first into bytes 0, 1 and 2. With no flags:
                ' 4194303 \ 65536 = 63 (&H3F), remainder 65535 gives 255 and 255. With Password
                ' only, byte 0 is &H7F; with Badge only, &HBF; with both, all three bytes are
                ' &HFF.
                Byte_A = (variabile_long \ 65536)
                variabile_long = variabile_long Mod 65536
                Byte_B = (variabile_long \ 256)
                Byte_C = variabile_long Mod 256
                azioni_da_inviare(i, 0) = Byte_A
                azioni_da_inviare(i, 1) = Byte_B
                azioni_da_inviare(i, 2) = Byte_C
                azioni_da_inviare(i, 3) = converti_tipo_periferica_value(tipo_pinn)
                If Not IsDBNull(Lista_periferiche.Rows(i).Item("Classe")) Then
                    azioni_da_inviare(i, 4) = converti_tipo_azione_scenario_value(Lista_periferiche.Rows(i).Item("Classe"))
                End If
                ' The description takes bytes 5 to 20. It is cut to 16 characters and padded with
                ' spaces (32); for example "Luce" gives 4 character codes and then 12 spaces. A
                ' null description leaves those 16 bytes at &HFF instead.
                If Not IsDBNull(Lista_periferiche.Rows(i).Item("Descrizione")) Then
                    k = Len(Lista_periferiche.Rows(i).Item("Descrizione"))
                    If k > 16 Then k = 16
                    For j = 1 To k
                        azioni_da_inviare(i, 5 + j - 1) = Asc(Mid(Lista_periferiche.Rows(i).Item("Descrizione"), j, 1))
                    Next
                    If k < 16 Then
                        For j = k + 1 To 16
                            azioni_da_inviare(i, 5 + j - 1) = 32
                        Next
                    End If
                End If
                ' Nodo and Periferica go in bytes 21 and 22. Bytes 23 to 63 of every action row
                ' keep the &HFF filler.
                azioni_da_inviare(i, 21) = Lista_periferiche.Rows(i).Item("Nodo")
                azioni_da_inviare(i, 22) = Lista_periferiche.Rows(i).Item("Periferica")
            End If
PROSSIMA:
            i = i + 1
        Loop Until i > 49
        ' Only the NodoLetto = 250 call fills the node tables. Both are first set to &HFF across
        ' all 20 rows, so nodes that are missing or past the 20th are sent as blank rows.
        If NodoLetto = 250 Then
            'prepara set nodi
            For i = 0 To 19
                For j = 0 To 63
                    SetNodi_da_inviare(i, j) = &HFF
                    AlNodi_etich_da_inviare(i, j) = &HFF
                Next
            Next
            For i = 0 To Nodi_esistenti.Rows.Count - 1
                ' Rows 0 to 19 are filled, and each node from the 21st on shows the message instead
                ' of being stored.
                If i < 20 Then
                    stringa_lunga = ""
                    ' Four alarm labels of 16 bytes each sit at offsets 0, 16, 32 and 48. They are
                    ' not padded, so unused bytes stay &HFF. Each label is cut to 16 characters, so
                    ' it does not run into the next one.
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Allarme_1")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Allarme_1"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        AlNodi_etich_da_inviare(i, j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    stringa_lunga = ""
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Allarme_2")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Allarme_2"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        AlNodi_etich_da_inviare(i, 16 + j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    stringa_lunga = ""
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Allarme_3")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Allarme_3"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        AlNodi_etich_da_inviare(i, 32 + j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    stringa_lunga = ""
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Allarme_4")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Allarme_4"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        AlNodi_etich_da_inviare(i, 48 + j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next

                    stringa_lunga = ""
                    ' Description, Out_1 and Out_2 sit at offsets 0, 16 and 32, 16 bytes each, cut
                    ' to 16 characters and unpadded. Byte 48 holds Numero, and bytes 49 to 63 stay
                    ' &HFF.
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Descrizione")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Descrizione"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        SetNodi_da_inviare(i, j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    stringa_lunga = ""
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Out_1")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Out_1"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        SetNodi_da_inviare(i, 16 + j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    stringa_lunga = ""
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Out_2")) Then stringa_lunga = Mid(Nodi_esistenti.Rows(i).Item("Out_2"), 1, 16)
                    For j = 1 To Len(stringa_lunga)
                        SetNodi_da_inviare(i, 32 + j - 1) = Asc(Mid(stringa_lunga, j, 1))
                    Next
                    If Not IsDBNull(Nodi_esistenti.Rows(i).Item("Numero")) Then
                        ' Numero in byte 48 is also gathered by Scrivi_Sinottico_master into its
                        ' own 20-byte block at &H7CC0, besides being sent inside each node row.
                        SetNodi_da_inviare(i, 48) = Nodi_esistenti.Rows(i).Item("Numero")
                    End If
                Else
                    MessaggioComunicazione("Hai superato il numero di Azioni Nodo da inserire sul WebServer Max 20 !! ", False, True)
                End If
            Next
        End If
        Prepara_Invia_Azioni = True
fine:
        Exit Function
errore:
        MsgBox(Err.Description)
        Resume fine
    End Function
    ''' <summary>
    ''' Writes the whole synoptic to the master at Indirizzo_App. It does nothing unless the
    ''' Lista_Periferiche_Sinottico grid has rows and the user confirms. The write order is:
    ''' handshake, 50 action rows, type column, class column, node numbers, 20 node setting rows,
    ''' and then 20 alarm label rows.
    ''' </summary>
    Private Sub Scrivi_Sinottico_master(ByVal Indirizzo_App As Integer, ByVal tipo_app As String)
        On Error GoTo errore
        Dim buffer_out(100) As Byte
        Dim i As Integer
        Dim k As Integer
        Dim Indirizzo As Integer
        Dim messaggio As String
        Dim titolo As Integer
        Dim risposta As Integer
        Dim azioni_da_inviare(49, 63) As Byte
        Dim AlNodi_etich_da_inviare(19, 63) As Byte
        Dim SetNodi_da_inviare(19, 63) As Byte
        ' Set only for a "Master Lan" at address 252. In that case each frame gets an extra
        ' 71-byte reply, which must arrive before the 3-byte acknowledgement is awaited.
        Dim LANx2_CPU As Boolean = False
        If Lista_Periferiche_Sinottico.RowCount > 0 Then
            messaggio = "Vuoi aggiornare i Dati ?"
            titolo = vbYesNo + vbQuestion + vbDefaultButton2
            risposta = MsgBox(messaggio, titolo, "Decidi")
            Select Case risposta
                Case vbNo
                    MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                Case vbYes
                    ' Called with 250 so that the node setting and alarm tables are filled too. A
                    ' False result skips the send entirely.
                    If Not Prepara_Invia_Azioni(SetNodi_da_inviare, AlNodi_etich_da_inviare, azioni_da_inviare, 250) Then GoTo Fine_invio
                    If tipo_app = "Master Lan" And Indirizzo_App = 252 Then
                        LANx2_CPU = True
                    End If
                    If Not porta_rs232.IsOpen Then porta_rs232.Open()
                    Barra_par.Value = 0
                    Barra_par.Visible = True
                    Label_app_tx_rx.Visible = True
                    Label_app_tx_rx.Text = "Invio Dati !! "
                    ' The handshake sends the single byte &H66 and needs a 3-byte reply whose
                    ' first two bytes are &HFA and 3. Anything else aborts before any data is
                    ' written.
                    buffer_out(0) = &H66
                    ' The input buffer is cleared before every write so leftover bytes are not
                    ' taken as the reply to the new frame.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(buffer_out, 0, 1)
                    If Not presenza_rs232(3, 5) Then  '3 è timeout lungo            'aspetta timeout 0.5 sec
                        MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    If (Var_instring(0) <> &HFA) Or (Var_instring(1) <> 3) Then
                        MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    ' Each action row goes out as a 70-byte frame: &HFD, &H46, the master address,
                    ' &H50, a two-byte address high byte first, then the 64 row bytes. For i = 1
                    ' the address is &H4EC0 + 64 = &H4F00, so bytes 4 and 5 are &H4F and &H00. The
                    ' last row (i = 49) lands at &H5B00 to &H5B3F.
                    For i = 0 To 49
                        For k = 6 To 69
                            buffer_out(k) = azioni_da_inviare(i, k - 6)
                        Next
                        Indirizzo = &H4EC0 + i * 64
                        buffer_out(0) = &HFD
                        buffer_out(1) = &H46
                        buffer_out(2) = Indirizzo_App
                        buffer_out(3) = &H50
                        buffer_out(4) = Indirizzo \ 256
                        buffer_out(5) = Indirizzo Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(buffer_out, 0, 70)
                        If LANx2_CPU = True Then
                            If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                GoTo Fine_invio
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                        Aggiorna_Barra(Barra_par, 0, 78, i, 49)
                    Next i

                    ' The block at &H5B40 follows straight after the last action row. It repeats
                    ' byte 3 (the type code) of all 50 rows in order, then 14 bytes of &HFF to
                    ' fill 64.
                    For k = 0 To 49
                        buffer_out(k + 6) = azioni_da_inviare(k, 3)
                    Next
                    For k = 50 To 63
                        buffer_out(k + 6) = &HFF
                    Next
                    Indirizzo = &H5B40
                    buffer_out(0) = &HFD
                    buffer_out(1) = &H46
                    buffer_out(2) = Indirizzo_App
                    buffer_out(3) = &H50
                    buffer_out(4) = Indirizzo \ 256
                    buffer_out(5) = Indirizzo Mod 256
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(buffer_out, 0, 70)

                    If LANx2_CPU = True Then
                        If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                    End If

                    If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo Fine_invio
                    End If

                    ' At this point i is 50, left over from the finished For loop.
                    Aggiorna_Barra(Barra_par, 78, 79, i, 49)
                    ' The block at &H5B80 holds byte 4 (the class code) of the 50 rows in the same
                    ' order, again padded with &HFF.
                    For k = 0 To 49
                        buffer_out(k + 6) = azioni_da_inviare(k, 4)
                    Next
                    For k = 50 To 63
                        buffer_out(k + 6) = &HFF
                    Next
                    Indirizzo = &H5B80
                    buffer_out(0) = &HFD
                    buffer_out(1) = &H46
                    buffer_out(2) = Indirizzo_App
                    buffer_out(3) = &H50
                    buffer_out(4) = Indirizzo \ 256
                    buffer_out(5) = Indirizzo Mod 256
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(buffer_out, 0, 70)
                    If LANx2_CPU = True Then
                        If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                    End If
                    If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    Aggiorna_Barra(Barra_par, 79, 80, i, 49)
                    ' The block at &H7CC0 carries the Numero byte (offset 48) of each of the 20
                    ' node rows in buffer bytes 6 to 25. Bytes 26 to 69 are set to &HFF so no data
                    ' from the previous frame is left in them.
                    For i = 0 To 19
                        buffer_out(i + 6) = SetNodi_da_inviare(i, 48)
                    Next
                    For k = 26 To 69
                        buffer_out(k) = &HFF
                    Next
                    Indirizzo = &H7CC0
                    buffer_out(0) = &HFD
                    buffer_out(1) = &H46
                    buffer_out(2) = Indirizzo_App
                    buffer_out(3) = &H50
                    buffer_out(4) = Indirizzo \ 256
                    buffer_out(5) = Indirizzo Mod 256
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(buffer_out, 0, 70)
                    If LANx2_CPU = True Then
                        If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                    End If
                    If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    ' Node setting rows are sent 64 bytes apart from &H7D00, so the last one (i =
                    ' 19) is at &H81C0. Buffer bytes 6 to 54 carry row bytes 0 to 48 (three labels
                    ' and Numero); the rest is &HFF.
                    For i = 0 To 19
                        For k = 6 To 69
                            If k < 55 Then buffer_out(k) = SetNodi_da_inviare(i, k - 6) Else buffer_out(k) = &HFF
                        Next
                        Indirizzo = &H7D00 + i * 64
                        buffer_out(0) = &HFD
                        buffer_out(1) = &H46
                        buffer_out(2) = Indirizzo_App
                        buffer_out(3) = &H50
                        buffer_out(4) = Indirizzo \ 256
                        buffer_out(5) = Indirizzo Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(buffer_out, 0, 70)
                        If LANx2_CPU = True Then
                            If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                GoTo Fine_invio
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                    Next i

                    ' Alarm label rows go to &H8980 + i * 64 with all 64 bytes, that is the four
                    ' 16-byte labels.
                    For i = 0 To 19
                        For k = 6 To 69
                            buffer_out(k) = AlNodi_etich_da_inviare(i, k - 6)
                        Next
                        Indirizzo = &H8980 + i * 64
                        buffer_out(0) = &HFD
                        buffer_out(1) = &H46
                        buffer_out(2) = Indirizzo_App
                        buffer_out(3) = &H50
                        buffer_out(4) = Indirizzo \ 256
                        buffer_out(5) = Indirizzo Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(buffer_out, 0, 70)
                        If LANx2_CPU = True Then
                            If Not presenza_rs232(71, 2) Then  '2 è timeout corto       'aspetta risposta dal master
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                GoTo Fine_invio
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then  '3 è timeout corto       'aspetta risposta dal master
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                        Aggiorna_Barra(Barra_par, 80, 85, i, 49)
                    Next i

            End Select
        Else
            MessaggioComunicazione("Nessun dato da trasferire !!!", True, True)
        End If


' Every path ends here, including errors through Resume. The progress controls are hidden and the
' port is closed, so the next send opens it fresh.
Fine_invio:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume Fine_invio
    End Sub
    ''' <summary>
    ''' Writes only the 50 action rows, for node Numero_nodo, to node memory at &amp;H6700 + i * 64.
    ''' When master is True the frames go through the master; otherwise they go straight to the
    ''' node. The user must confirm first.
    ''' </summary>
    Private Sub Scrivi_Sinottico_Nodi(ByVal master As Boolean, ByVal Numero_nodo As Integer)
        On Error GoTo errore
        Dim buffer_out(100) As Byte
        Dim pacchetto_mess(255) As Byte
        Dim i As Integer
        Dim k As Integer
        Dim funzione As Integer
        Dim Indirizzo As Integer
        Dim messaggio As String
        Dim titolo As Integer
        Dim risposta As Integer
        Dim Checksum As Byte
        Dim azioni_da_inviare(49, 63) As Byte
        Dim AlNodi_etich_da_inviare(19, 63) As Byte
        Dim SetNodi_da_inviare(19, 63) As Byte
        messaggio = "ATTENZIONE !! Vuoi Inviare i Dati al sistema ?" + vbCr + "Ricordati di AGGIORNARE il sinottico !!!"
        titolo = vbYesNo + vbQuestion + vbDefaultButton2
        risposta = MsgBox(messaggio, titolo, "Decidi")
        Select Case risposta
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            Case vbYes
                ' Numero_nodo both selects the actions and, when it is 250, fills the node tables.
                ' Those tables are not sent by this method.
                If Not Prepara_Invia_Azioni(SetNodi_da_inviare, AlNodi_etich_da_inviare, azioni_da_inviare, Numero_nodo) Then GoTo Fine_invio
                'prepara pacchetto da inviare 
                If Not porta_rs232.IsOpen Then porta_rs232.Open()
                If master Then
                    Barra_par.Value = 0
                    Barra_par.Visible = True
                    Label_app_tx_rx.Visible = True
                    Label_app_tx_rx.Text = "Invio Dati !! "
                    buffer_out(0) = &H66
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(buffer_out, 0, 1)
                    ' Same &H66 handshake as the master write: the reply must start with &HFA, 3.
                    If Not presenza_rs232(3, 5) Then  '3 è timeout lungo            'aspetta timeout 0.5 sec
                        MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    If (Var_instring(0) <> &HFA) Or (Var_instring(1) <> 3) Then
                        MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    ' Routed frames are 72 bytes: &HFD, &H48, &HFA, &HBE, the node number, &H40,
                    ' the address high and low bytes, then the 64 row bytes. They have no
                    ' checksum.
                    For i = 0 To 49
                        For k = 8 To 71
                            buffer_out(k) = azioni_da_inviare(i, k - 8)
                        Next
                        Indirizzo = &H6700 + i * 64
                        buffer_out(0) = &HFD
                        buffer_out(1) = &H48
                        buffer_out(2) = &HFA
                        buffer_out(3) = &HBE
                        buffer_out(4) = Numero_nodo
                        buffer_out(5) = &H40
                        buffer_out(6) = Indirizzo \ 256
                        buffer_out(7) = Indirizzo Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(buffer_out, 0, 72)
                        ' Each routed frame needs a 9-byte reply whose byte 7 is &HC8. A timeout
                        ' or any other value aborts the rest.
                        If Not presenza_rs232(9, 5) Then  '3 è timeout lungo            'aspetta timeout 0.5 sec
                            MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                        If (Var_instring(7) <> &HC8) Then
                            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                        Aggiorna_Barra(Barra_par, 0, 100, i, 49)
                    Next i

                Else
                    Barra_par.Value = 0
                    Barra_par.Visible = True
                    Label_app_tx_rx.Visible = True
                    Label_app_tx_rx.Text = "Invio Dati !! "
                    ' The direct path checks the node in Nodo_selezionato. The reply must echo
                    ' that number in byte 0 and give 4 in byte 1.
                    If Not presenza_rs232_nodo(Nodo_selezionato) Then
                        MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    If (Var_instring(0) <> Nodo_selezionato) Or (Var_instring(1) <> &H4) Then
                        MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    For i = 0 To 49
                        For k = 6 To 69
                            buffer_out(k) = azioni_da_inviare(i, k - 6)
                        Next
                        Indirizzo = &H6700 + i * 64
                        ' Direct frames begin with the node number, &H47, &H82 and &H40, then the
                        ' address and the 64 row bytes, and end with a checksum byte, 71 bytes in
                        ' all.
                        buffer_out(0) = Numero_nodo
                        buffer_out(1) = &H47
                        buffer_out(2) = &H82
                        buffer_out(3) = &H40
                        buffer_out(4) = Indirizzo \ 256
                        buffer_out(5) = Indirizzo Mod 256

                        ' The checksum is the XOR of bytes 0 to 69. For node 5 and i = 0 the
                        ' header alone gives 05^47^82^40^67^00 = &HE7, and this is then XORed with
                        ' each data byte.
                        Checksum = 0
                        For k = 0 To 69
                            Checksum = Checksum Xor buffer_out(k)
                        Next
                        buffer_out(70) = Checksum
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(buffer_out, 0, 71)
                        If Not presenza_rs232(3, 2) Then     '3 è timeout corto
                            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                            GoTo Fine_invio
                        End If
                        Aggiorna_Barra(Barra_par, 0, 100, i, 50)
                    Next i
                    ' Cleared only after all 50 direct frames are acknowledged. The master path,
                    ' and any abort, leave it unchanged.
                    modifica_nodi_set = False

                End If
        End Select

Fine_invio:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume Fine_invio
    End Sub

    ''' <summary>
    ''' Opens the scenarios dialog modally, unless a node test is blocking clicks or polling is
    ''' active. In that case only the message is shown.
    ''' </summary>
    Private Sub Button_scenari_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_scenari.Click
        On Error GoTo errore
        If Bloccoclik_nodi = True Or PollingStato = True Then
            MessaggioComunicazione("Test Nodi Attivo !!!! ", False, True)
            GoTo fine
        End If
        Form_Scenari.ShowDialog()
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine

    End Sub

    ''' <summary>
    ''' Supplies the icon for the Classe_imag column, chosen from the row's Tipo text. Other columns
    ''' are left as they are.
    ''' </summary>
    Private Sub Lista_badge_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Lista_badge.CellFormatting
        On Error GoTo errore
        If Lista_badge.Columns(e.ColumnIndex).Name = "Classe_imag" Then
            If Not IsDBNull(Lista_badge.Rows(e.RowIndex).Cells("Tipo").Value) Then
                Select Case Lista_badge.Rows(e.RowIndex).Cells("Tipo").Value
                    Case "----"
                        ' The images are loaded from a Resources folder under the current working
                        ' directory each time a cell is formatted. A missing file raises an error,
                        ' which ends in the message box.
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/KeyAccedioff.png")
                    Case "Badge"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-BADGE-ON.png")
                    Case "Telecomando"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-CLIMA.png")
                    Case "Impronta"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-AUTOMAZIONE.png")
                    Case "Gsm"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-INGRANAGGI.png")
                    Case "Magnetico"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-SICUREZZA.png")
                    Case Else
                        ' An unlisted Tipo that starts with a space gets the key icon; any other
                        ' unlisted Tipo gets the scenarios icon.
                        If Mid(Lista_badge.Rows(e.RowIndex).Cells("Tipo").Value, 1, 1) = " " Then
                            e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/KeyAccedi.png")
                        Else
                            e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/S-SCENARI.png")
                        End If
                End Select
            Else
                ' Rows with a null Tipo get the synoptic icon.
                e.Value = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/icona sinottico.png")
            End If
        End If
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

End Class
