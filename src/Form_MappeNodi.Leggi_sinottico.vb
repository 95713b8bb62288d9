' Reads a list of synoptic actions from one of four sources chosen by Richiesta and rebuilds
' Tab_Azioni_temporanee from the result. The sources are a master reached over the serial port, a
' node queried through the master, a node queried directly, or the database. Serial branches first
' send a one-byte presence probe and check the first two reply bytes. They then send one
' fixed-length read request per memory slot, each addressed as a base plus 64 bytes per slot, and
' decode each reply from Var_instring once presenza_rs232 succeeds. The finished table goes to
' Carica_lista_sinottico only when a branch completes, and every exit, including errors, passes
' through the fine label, which hides the progress controls and closes the port for non-database
' requests.
Imports System.IO.Ports
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Richiesta selects the branch. App_nodo is the target node byte in "Master-Nodo" and
    ''' "Nodo-Nodo" frames and the filter for the database query. Indirizzo_App goes into byte 2 of
    ''' "Master-Master" requests and picks the caption. tipo_app matters only for the LAN check. An
    ''' unrecognised Richiesta builds an empty table, skips Carica_lista_sinottico and still closes
    ''' the port.
    ''' </summary>
    Private Sub Leggi_dati_sinottico(ByVal Richiesta As String, ByVal App_nodo As Integer, ByVal Indirizzo_App As Integer, ByVal tipo_app As String)

        ' Any runtime error jumps to errore, which shows the message and resumes at fine, so the
        ' UI cleanup and port close still run while Carica_lista_sinottico is not reached.
        On Error GoTo errore

        ' Scratch buffer of 101 bytes used to build outgoing request frames; at most 8 bytes of it
        ' are written per request.
        Dim Buf_com_rx(100) As Byte
        Dim nomesto As String
        Dim indi As Integer
        Dim codice_azione As Integer
        Dim chk As Byte
        Dim app_nodo_lett As Integer
        Dim indirizzo_app_lett As Integer
        Dim riga As DataRow
        ' One entry per node slot 0–19, filled in the node loop and reused as the Tipo value in
        ' the alarm loop, so the alarm loop relies on the node loop having run first.
        Dim Stato_per(19) As Integer
        Dim tabella As DataTable
        Dim colonna As DataColumn
        ' When True, each read in the "Master-Master" branch must pass an extra presenza_rs232(7,
        ' 2) check before the main reply check.
        Dim sincronismo_lan As Boolean

        sincronismo_lan = False

        ' The table is replaced on every call, so rows from an earlier read never mix with new
        ' ones; after an early exit it keeps whatever rows were added before the abort.
        Tab_Azioni_temporanee = New DataTable

        ' All twelve columns are created the same way for every branch, so Carica_lista_sinottico
        ' always receives one schema; any column a branch does not fill stays DBNull.
        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "Numero_Azione_Sinottico"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "ID_Azione_Sinottico"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.String")
        colonna.ColumnName = "Descrizione"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.String")
        colonna.ColumnName = "Nodo_etichetta"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "Periferica"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "Nodo"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "N_Nodo_App"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Int32")
        colonna.ColumnName = "ID_Periferica"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.String")
        colonna.ColumnName = "Classe"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.String")
        colonna.ColumnName = "Tipo"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Boolean")
        colonna.ColumnName = "Password"
        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn
        colonna.DataType = System.Type.GetType("System.Boolean")
        colonna.ColumnName = "Abilita_Badge"
        Tab_Azioni_temporanee.Columns.Add(colonna)


        ' Each case shows the progress bar and fills the table, and only on success updates
        ' Label_sinottico and calls Carica_lista_sinottico; any failure jumps straight to fine.
        Select Case Richiesta

            Case "Master-Master"
                ' Ricezione lista cartelli da Sintesi SCS

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "


                ' *************** Lettura dati stato autuatori presenti IP************************
                If tipo_app = "Master Lan" And Indirizzo_App = 252 Then
                    ' Both conditions are needed: a "Master Lan" type with any other address keeps
                    ' the single-check path.
                    sincronismo_lan = True
                End If
                ' *************** Lettura dati stato autuatori presenti RS232************************

                ' *****************************************************************************
                ' ******************* Interroga Memoria AZIONI SCENARIO da 1 a 50   ***********
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                ' One-byte probe; the reply must start with 250 then 3, checked below, or the
                ' whole read is abandoned.
                Buf_com_rx(0) = &H66 'interroga presente con stato on line
                ' Stale bytes left from earlier traffic are dropped so the following check sees
                ' only the reply to this write; the same discard precedes every request below.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Buf_com_rx, 0, 1)
                ' False means no acceptable reply arrived; on True the received bytes are read
                ' from Var_instring.
                If presenza_rs232(3, 5) = False Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine
                End If

                ' Joined with Or, so a mismatch in either byte aborts.
                If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine

                End If

                ' Riga -2 = Descrizione parametrica
                riga = Tab_Azioni_temporanee.NewRow
                ' Header row with no action number or node; it opens the action section of the
                ' list and carries only a caption and both flags set to False.
                riga("Descrizione") = "Azioni Parametriche WEB"
                riga("Password") = False
                riga("Abilita_Badge") = False
                Tab_Azioni_temporanee.Rows.Add(riga)

                ' Riga -1 = Azioni Parametriche
                For azione = 0 To 49

                    ' Each action slot is 64 bytes, starting at 20160. For example, azione 2 gives
                    ' 20288, sent as high byte 79 and low byte 64, and azione 49 gives 23296, sent
                    ' as 91 and 0.
                    indi = 20160 + azione * 64

                    ' Six-byte request: byte 1 holds the frame length (6, matching the count
                    ' written below), byte 2 the device address, and bytes 4–5 the big-endian
                    ' memory address.
                    Buf_com_rx(0) = &HFD
                    Buf_com_rx(1) = 6
                    Buf_com_rx(2) = Indirizzo_App
                    Buf_com_rx(3) = &H55
                    Buf_com_rx(4) = indi \ 256
                    Buf_com_rx(5) = indi Mod 256

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buf_com_rx, 0, 6)

                    ' In LAN sync mode this first presenza_rs232 call must succeed before the main
                    ' reply is awaited; a failure at either stage abandons the whole read, not
                    ' just this slot.
                    If sincronismo_lan = True Then
                        If presenza_rs232(7, 2) = False Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo fine

                        End If
                    End If

                    If presenza_rs232(67, 2) = False Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo fine

                    End If

                    ' Bytes 23 and 24 of the reply carry the node and peripheral the action
                    ' targets.
                    app_nodo_lett = Var_instring(23)
                    indirizzo_app_lett = Var_instring(24)

                    ' A slot is listed only if both bytes are 253 or less; a 254 or 255 in either
                    ' skips the row, but the progress bar still advances.
                    If (app_nodo_lett <= 253) And (indirizzo_app_lett <= 253) Then

                        riga = Tab_Azioni_temporanee.NewRow
                        ' Numbers run 1–50 by slot, so a skipped slot leaves a gap in the
                        ' numbering.
                        riga("Numero_Azione_Sinottico") = azione + 1
                        ' Actions read from the device have no archive identity, so the ID is left
                        ' DBNull.
                        riga("ID_Azione_Sinottico") = System.DBNull.Value

                        codice_azione = (Var_instring(2) And &H7F) * 65536 + Var_instring(3) * 256 + Var_instring(4)

                        ' Bit &H40 of byte 2 sets Password and bit &H80 sets Abilita_Badge; for
                        ' example, byte 2 = &HC5 gives both True and &H05 gives both False.
                        If (Var_instring(2) And &H40) = 0 Then
                            riga("Password") = False
                        Else
                            riga("Password") = True
                        End If

                        If (Var_instring(2) And &H80) = 0 Then
                            riga("Abilita_Badge") = False
                        Else
                            riga("Abilita_Badge") = True
                        End If

                        riga("Tipo") = converti_tipo_periferica_stringa(Var_instring(5))

                        ' Only the low six bits of byte 6 reach the class conversion, so the top
                        ' two bits never change the class.
                        riga("Classe") = converti_tipo_azione_scenario_stringa(Var_instring(6) And &H3F)

                        ' The name is 16 bytes at offset 7. Only bytes 32 to 125 are kept, and
                        ' others are dropped rather than replaced, so 'A', 0, 'B' becomes "AB". If
                        ' nothing survives, Descrizione stays DBNull.
                        nomesto = ""
                        For car = 0 To 15
                            If Var_instring(7 + car) > 31 And Var_instring(7 + car) < 126 Then
                                nomesto = nomesto & Chr(Var_instring(7 + car))
                            End If
                        Next
                        If Len(nomesto) > 0 Then
                            riga("Descrizione") = nomesto
                        End If
                        riga("Nodo") = app_nodo_lett
                        riga("Periferica") = indirizzo_app_lett
                        Tab_Azioni_temporanee.Rows.Add(riga)

                    End If


                    ' Actions fill the 0–50 part of the bar; the node and alarm loops pass 50–80
                    ' and 80–100.
                    Aggiorna_Barra(Barra_par, 0, 50, azione, 49)

                Next azione

                ' Riga -1 = Memoria Setup Nodi App Presenti
                riga = Tab_Azioni_temporanee.NewRow
                ' Second section header; the rows that follow come from the node memory area.
                riga("Descrizione") = "Set Nodi Presenti"
                riga("Password") = False
                riga("Abilita_Badge") = False
                riga("Classe") = "Nodi"
                Tab_Azioni_temporanee.Rows.Add(riga)

                For nodo = 0 To 19
                    ' Node slots are 64 bytes apart from 32000; node 19 gives 33216, sent as high
                    ' byte 129 and low byte 192.
                    indi = 32000 + nodo * 64

                    Buf_com_rx(0) = &HFD
                    Buf_com_rx(1) = 6
                    Buf_com_rx(2) = Indirizzo_App
                    Buf_com_rx(3) = &H55
                    Buf_com_rx(4) = indi \ 256
                    Buf_com_rx(5) = indi Mod 256

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buf_com_rx, 0, 6)

                    If sincronismo_lan = True Then
                        If presenza_rs232(7, 2) = False Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo fine

                        End If
                    End If

                    If presenza_rs232(67, 2) = False Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo fine

                    End If
                    ' Set before the unused check, so a skipped node leaves &HFF here, which the
                    ' alarm loop then writes into Tipo.
                    Stato_per(nodo) = &HFF

                    ' A byte 2 of 255 marks an unused node slot; no rows are added and control
                    ' jumps past the three name rows to the progress update.
                    If Var_instring(2) = 255 Then
                        ' Periferica non utilizzata
                        GoTo fine_lettura_nodi

                    End If
                    ' Byte 50 of the node reply is stored and used as Tipo for this node's three
                    ' rows and its four alarm rows.
                    Stato_per(nodo) = Val(Var_instring(50))

                    ' The node reply holds three consecutive 16-byte names at offsets 2, 18 and
                    ' 34, giving the "Nodo", "Out-1" and "Out-2" rows. Each row is added even if
                    ' its name is empty, in which case Descrizione stays DBNull.
                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(2 + car) > 31 And Var_instring(2 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(2 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "Nodo"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(18 + car) > 31 And Var_instring(18 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(18 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "Out-1"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(34 + car) > 31 And Var_instring(34 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(34 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "Out-2"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

' Reached both after the three rows and when the slot was unused, so the bar moves once per node
' in either case.
fine_lettura_nodi:


                    Aggiorna_Barra(Barra_par, 50, 80, nodo, 19)

                Next nodo

                riga = Tab_Azioni_temporanee.NewRow
                ' Third section header, followed by up to four alarm rows per node.
                riga("Descrizione") = "Allarmi Nodi Presenti"
                riga("Password") = False
                riga("Abilita_Badge") = False
                riga("Classe") = "Nodi"
                Tab_Azioni_temporanee.Rows.Add(riga)

                For nodo = 0 To 19

                    ' Alarm slots start at 35200, 64 bytes each; node 19 gives 36416, sent as high
                    ' byte 142 and low byte 64.
                    indi = 35200 + nodo * 64

                    Buf_com_rx(0) = &HFD
                    Buf_com_rx(1) = 6
                    Buf_com_rx(2) = Indirizzo_App
                    Buf_com_rx(3) = &H55
                    Buf_com_rx(4) = indi \ 256
                    Buf_com_rx(5) = indi Mod 256

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buf_com_rx, 0, 6)

                    If sincronismo_lan = True Then
                        If presenza_rs232(7, 2) = False Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            GoTo fine

                        End If
                    End If

                    If presenza_rs232(67, 2) = False Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo fine

                    End If

                    ' The skip test is made on the alarm reply itself, independent of whether the
                    ' same node's slot was used in the node loop.
                    If Var_instring(2) = 255 Then
                        ' Periferica non utilizzata
                        GoTo fine_lettura_allarmi

                    End If

                    ' Four 16-byte names at offsets 2, 18, 34 and 50 become rows "All-1" to
                    ' "All-4", all tagged with the Tipo taken from the same node's entry in the
                    ' node loop.
                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(2 + car) > 31 And Var_instring(2 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(2 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "All-1"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(18 + car) > 31 And Var_instring(18 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(18 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "All-2"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(34 + car) > 31 And Var_instring(34 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(34 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "All-3"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    nomesto = ""
                    For car = 0 To 15
                        If Var_instring(50 + car) > 31 And Var_instring(50 + car) < 126 Then
                            nomesto = nomesto & Chr(Var_instring(50 + car))
                        End If
                    Next
                    riga = Tab_Azioni_temporanee.NewRow
                    If Len(nomesto) > 0 Then
                        riga("Descrizione") = nomesto
                    End If
                    riga("Nodo_etichetta") = "All-4"
                    riga("Tipo") = Stato_per(nodo)
                    riga("Password") = False
                    riga("Abilita_Badge") = False
                    riga("Classe") = "Azioni-Scen"
                    Tab_Azioni_temporanee.Rows.Add(riga)


fine_lettura_allarmi:

                    ' Reached after the four rows or from the unused-slot jump, so the bar
                    ' advances once per node.
                    Aggiorna_Barra(Barra_par, 80, 100, nodo, 19)

                Next nodo

                ' Only addresses 250 and 252 change the caption; any other Indirizzo_App leaves
                ' the previous text in place.
                If Indirizzo_App = 250 Then
                    Label_sinottico.Text = "Lista SINOTTICO dal Master"

                End If

                If Indirizzo_App = 252 Then
                    Label_sinottico.Text = "Lista SINOTTICO dal WebServer"

                End If

                ' Called only when all three loops finish; any abort above jumps to fine and
                ' leaves the displayed list unchanged.
                Call Carica_lista_sinottico(Tab_Azioni_temporanee)

            ' Reaches a node through the master: the same probe and check as above, then each
            ' request asks the master to read from node App_nodo.
            Case "Master-Nodo"
                ' Ricezione lista cartelli da nodo

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "

                ' *************** Lettura dati stato autuatori presenti RS232************************

                ' *****************************************************************************
                ' ******************* Interroga Memoria AZIONI SCENARIO da 1 a 50   ***********
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                Buf_com_rx(0) = &H66 'interroga presente con stato on line
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Buf_com_rx, 0, 1)
                If presenza_rs232(3, 5) = False Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine

                End If

                If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo fine

                End If

                For azione = 0 To 49
                    ' Node action slots start at 26368, 64 bytes each; azione 49 gives 29504, sent
                    ' as high byte 115 and low byte 64.
                    indi = 26368 + azione * 64

                    ' Eight-byte frame with length 8 in byte 1. Byte 2 is fixed at 250 and byte 4
                    ' carries App_nodo, unlike the "Master-Master" frame, which uses
                    ' Indirizzo_App.
                    Buf_com_rx(0) = &HFD
                    Buf_com_rx(1) = 8
                    Buf_com_rx(2) = 250
                    Buf_com_rx(3) = &HB4
                    Buf_com_rx(4) = App_nodo
                    Buf_com_rx(5) = &H40
                    Buf_com_rx(6) = indi \ 256
                    Buf_com_rx(7) = indi Mod 256

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buf_com_rx, 0, 8)
                    ' A single reply check with no LAN variant in this branch.
                    If presenza_rs232(72, 5) = False Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo fine

                    End If

                    ' This reply is laid out 5 bytes later than in the "Master-Master" branch:
                    ' node and peripheral at 28–29, flags at 7, type at 10, class at 11 and name
                    ' at 12.
                    app_nodo_lett = Var_instring(28)
                    indirizzo_app_lett = Var_instring(29)

                    If (app_nodo_lett <= 253) And (indirizzo_app_lett <= 253) Then

                        riga = Tab_Azioni_temporanee.NewRow
                        riga("Numero_Azione_Sinottico") = azione + 1
                        riga("ID_Azione_Sinottico") = System.DBNull.Value

                        codice_azione = (Var_instring(7) And &H7F) * 65536 + Var_instring(8) * 256 + Var_instring(9)

                        If (Var_instring(7) And &H40) = 0 Then
                            riga("Password") = False
                        Else
                            riga("Password") = True
                        End If

                        If (Var_instring(7) And &H80) = 0 Then
                            riga("Abilita_Badge") = False
                        Else
                            riga("Abilita_Badge") = True
                        End If

                        riga("Tipo") = converti_tipo_periferica_stringa(Var_instring(10))
                        riga("Classe") = converti_tipo_azione_scenario_stringa(Var_instring(11) And &H3F)

                        nomesto = ""
                        For car = 0 To 15
                            If Var_instring(12 + car) > 31 And Var_instring(12 + car) < 126 Then
                                nomesto = nomesto & Chr(Var_instring(12 + car))
                            End If
                        Next
                        If Len(nomesto) > 0 Then
                            riga("Descrizione") = nomesto
                        End If
                        riga("Nodo") = app_nodo_lett
                        riga("Periferica") = indirizzo_app_lett
                        Tab_Azioni_temporanee.Rows.Add(riga)


                    End If

                    ' With only one loop, the action phase spans the whole 0–100 bar.
                    Aggiorna_Barra(Barra_par, 0, 100, azione, 49)

                Next azione

                Label_sinottico.Text = "Lista SINOTTICO dal - NODO " & Format(App_nodo)
                Call Carica_lista_sinottico(Tab_Azioni_temporanee)


            ' Talks to a node directly, without a master, so each frame carries its own XOR
            ' checksum.
            Case "Nodo-Nodo"
                ' ricevi dati da altro nodo

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Ricevi Dati !! "

                ' *************** Lettura dati cartelli presenti RS232************************

                ' *****************************************************************************
                ' ******************* Interroga Memoria AZIONI SCENARIO da 1 a 50   ***********
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                ' Presence is checked against Nodo_selezionato, and the reply must echo that
                ' number in byte 0 with 4 in byte 1.
                If presenza_rs232_nodo(Nodo_selezionato) = False Then
                    MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                    GoTo fine

                End If

                If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                    GoTo fine

                End If

                For azione = 0 To 49

                    indi = 26368 + azione * 64

                    ' Seven-byte frame: byte 1 is the length (7), and byte 6 is the checksum
                    ' computed just below.
                    Buf_com_rx(0) = App_nodo
                    Buf_com_rx(1) = &H7
                    Buf_com_rx(2) = &H8C
                    Buf_com_rx(3) = &H40
                    Buf_com_rx(4) = indi \ 256
                    Buf_com_rx(5) = indi Mod 256

                    ' The checksum is the XOR of bytes 0–5. For example, App_nodo 1 and azione 0
                    ' (address 26368, so high byte &H67 and low byte 0) give 1 Xor 7 Xor &H8C Xor
                    ' &H40 Xor &H67 Xor 0 = &HAD.
                    chk = 0
                    For car = 0 To 5
                        chk = chk Xor Buf_com_rx(car)
                    Next

                    Buf_com_rx(6) = chk

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buf_com_rx, 0, 7)
                    If presenza_rs232(67, 5) = False Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo fine

                    End If

                    ' Reply layout matches the "Master-Master" action replies: node and peripheral
                    ' at 23–24, flags at 2, type at 5, class at 6, name at 7.
                    app_nodo_lett = Var_instring(23)
                    indirizzo_app_lett = Var_instring(24)

                    If (app_nodo_lett <= 253) And (indirizzo_app_lett <= 253) Then

                        riga = Tab_Azioni_temporanee.NewRow
                        riga("Numero_Azione_Sinottico") = azione + 1
                        riga("ID_Azione_Sinottico") = System.DBNull.Value

                        codice_azione = (Var_instring(2) And &H7F) * 65536 + Var_instring(3) * 256 + Var_instring(4)

                        If (Var_instring(2) And &H40) = 0 Then
                            riga("Password") = False
                        Else
                            riga("Password") = True
                        End If

                        If (Var_instring(2) And &H80) = 0 Then
                            riga("Abilita_Badge") = False
                        Else
                            riga("Abilita_Badge") = True
                        End If

                        riga("Tipo") = converti_tipo_periferica_stringa(Var_instring(5))
                        riga("Classe") = converti_tipo_azione_scenario_stringa(Var_instring(6) And &H3F)

                        nomesto = ""
                        For car = 0 To 15
                            If Var_instring(7 + car) > 31 And Var_instring(7 + car) < 126 Then
                                nomesto = nomesto & Chr(Var_instring(7 + car))
                            End If
                        Next
                        If Len(nomesto) > 0 Then
                            riga("Descrizione") = nomesto

                        End If
                        riga("Nodo") = app_nodo_lett
                        ' Only this branch fills Nodo_etichetta for action rows, with one
                        ' NodoTableAdapter lookup per listed row.
                        riga("Nodo_etichetta") = NodoTableAdapter.Estrai_Descrizione(app_nodo_lett)
                        riga("Periferica") = indirizzo_app_lett

                        Tab_Azioni_temporanee.Rows.Add(riga)
                    End If


                    Aggiorna_Barra(Barra_par, 0, 100, azione, 49)

                Next azione

                Label_sinottico.Text = "Lista SINOTTICO  dal - NODO " & Format(Nodo_selezionato)
                Call Carica_lista_sinottico(Tab_Azioni_temporanee)

            ' Reads the archive instead of the port; no serial traffic happens in this branch.
            Case "DATABASE"

                Barra_par.Value = 0
                Barra_par.Visible = True
                Label_app_tx_rx.Visible = True
                Label_app_tx_rx.Text = "Preleva Archivio !! "
                ' Lets the form repaint the bar and label before the query runs.
                Application.DoEvents()

                ' Rows come from Lista_periferiche_tutteGetDataBy filtered by App_nodo; an empty
                ' result still reaches Carica_lista_sinottico as an empty table.
                tabella = Azioni_SinotticoTableAdapter.Lista_periferiche_tutteGetDataBy(App_nodo)

                For azione = 0 To tabella.Rows.Count - 1
                    riga = Tab_Azioni_temporanee.NewRow
                    ' Numero_Azione_Sinottico is renumbered from 1 by row position rather than
                    ' copied, while ID_Azione_Sinottico keeps the archive key.
                    riga("Numero_Azione_Sinottico") = azione + 1
                    riga("ID_Azione_Sinottico") = tabella.Rows(azione).Item("ID_Azione_Sinottico")
                    riga("Nodo") = tabella.Rows(azione).Item("Nodo")
                    riga("Nodo_etichetta") = tabella.Rows(azione).Item("Nodo_etichetta")
                    riga("ID_Periferica") = tabella.Rows(azione).Item("ID_Periferica")
                    riga("Periferica") = tabella.Rows(azione).Item("Periferica")
                    riga("Descrizione") = tabella.Rows(azione).Item("Descrizione")
                    riga("N_Nodo_App") = tabella.Rows(azione).Item("N_Nodo_App")
                    riga("Classe") = tabella.Rows(azione).Item("Classe")
                    riga("Password") = tabella.Rows(azione).Item("Password")
                    riga("Abilita_Badge") = tabella.Rows(azione).Item("Abilita_Badge")
                    riga("Tipo") = tabella.Rows(azione).Item("Tipo")
                    Tab_Azioni_temporanee.Rows.Add(riga)

                    Aggiorna_Barra(Barra_sinottico, 0, 50, azione, tabella.Rows.Count)

                Next azione

                Label_sinottico.Text = "Lista SINOTTICO in Archivio"
                Call Carica_lista_sinottico(Tab_Azioni_temporanee)


        End Select
' Common exit for success, for every abort and, through Resume fine, for every error.
fine:

        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""

        ' The database branch never touches the port, so its state is left as it was; serial
        ' branches close it, matching the on-demand Open at their start.
        If Richiesta <> "DATABASE" Then
            If porta_rs232.IsOpen Then porta_rs232.Close()

        End If

        Exit Sub
errore:
        ' The error text is shown as it stands; execution then continues at fine so the cleanup
        ' still happens.
        MsgBox(Err.Description)
        Resume fine

    End Sub


End Class
