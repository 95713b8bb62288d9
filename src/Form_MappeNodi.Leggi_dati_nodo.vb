' Reads a node's whole configuration over the serial port into the local dataset once the user
' confirms, and replaces what was stored for that node. LeggiDATI first checks that the node is
' present and reads its description. It then decodes the input flags and node type, deletes the
' node's peripherals and actions, and saves. Next it reads the alarm and output labels, adds six
' fixed rows for the node's alarm and relay entries, and scans 150 setup slots for peripherals,
' caching each slot's five action records in dato_binario. Last, it rebuilds the Azione rows from
' that cache. Each reply is read from the shared Var_instring buffer right after its request,
' before the next request is sent.
Imports System.IO
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    Private Sub LeggiDATI()

        ' Any runtime error shows its description and resumes at chiudiPorta, so the port is
        ' closed and the bar hidden on that path too.
        On Error GoTo tratta_errore

        ' posizione_x is the horizontal step between peripheral icons and posizione_y the vertical
        ' step between rows, used by the layout step in the slot scan.
        Const posizione_x = 98, posizione_y = 60

        ' Layout cursor for scanned peripherals: the first icon sits at X 30, Y 40, and
        ' spostamento counts the icons on the current row.
        Dim posizione_sottoperif = 30, in_alto As Integer = 40, spostamento = 0

        Dim dato_l As String

        ' Cache indexed by peripheral number (0 to 249), action slot (0 to 4) and byte (0 to 3);
        ' it is filled during the slot scan and read back when actions are rebuilt after the
        ' peripherals are saved.
        Dim dato_binario(249, 4, 3) As Byte

        Dim riga_append As DataRow

        Dim riga_azione_1 As DataRow

        Dim i, j, valore, valore_2, elemento As Integer

        Dim descrizione As String

        Dim nume_nodo As Integer

        Dim nodo_riga As DatiDataSet.NodoRow

        Dim array_periferiche As DataTable
        Dim tt As String
        Dim tipo_perif As String
        Dim indirizzi_perif As Integer
        ' Memory addresses sent as high and low bytes in the two label requests: 640 gives 2 and
        ' 128, 704 gives 2 and 192.
        Const array_tf1 = 640, array_tf2 = 704
        Dim easy_funzione As Byte
        ' Request frame buffer; only bytes 0 to 6 are ever sent.
        Dim aziona(100) As Byte

        nume_nodo = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)

        nodo_riga = DatiDataSet.Nodo.FindByID_Nodo(nume_nodo)

        ' The label boxes are cleared and filled below, and detaching their TextChanged handlers
        ' keeps those writes from running the edit logic. They are attached again only at the end
        ' of the Yes path, so after No, a failed check or an error they stay detached.
        RemoveHandler All_Text1.TextChanged, AddressOf All_Text1_TextChanged
        RemoveHandler All_Text2.TextChanged, AddressOf All_Text2_TextChanged
        RemoveHandler All_Text3.TextChanged, AddressOf All_Text3_TextChanged
        RemoveHandler All_Text4.TextChanged, AddressOf All_Text4_TextChanged
        RemoveHandler Usc_Text1.TextChanged, AddressOf Usc_Text1_TextChanged
        RemoveHandler Usc_Text2.TextChanged, AddressOf Usc_Text2_TextChanged
        RemoveHandler Nodo_etichetta.TextChanged, AddressOf Nodo_etichetta_TextChanged

        Nodo_etichetta.Text = ""
        All_Text1.Text = ""
        All_Text2.Text = ""
        All_Text3.Text = ""
        All_Text4.Text = ""
        Usc_Text1.Text = ""
        Usc_Text2.Text = ""
        Seriale_card.Text = ""

        tt = ""

        dato_l = "ATTENZIONE !! " & Chr(13) & "Trasferimento Configurazioni dal Nodo" & Chr(13) & _
                   "Le precedenti configurazioni verranno RIMOSSE !!! " & Chr(13) & Chr(13) & _
                  "VUOI Continuare?"

        ' DefaultButton2 makes No the default answer, since Yes erases the stored configuration.
        elemento = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

        Select Case MsgBox(dato_l, elemento, "Procedura LEGGI Memoria")

            Case MsgBoxResult.No

                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)

            Case MsgBoxResult.Yes

                ' Reset here and set during the action rebuild when a peripheral byte of 250 is
                ' met. It is tested after the Select, so on No the value left by an earlier call
                ' decides whether the firmware warning appears.
                FirmwareNO = False

                ChangeProgBarColor(Barra, ProgressBarColor.Red)

                Barra.Value = 0
                Barra.Visible = True

                If porta_rs232.IsOpen = False Then
                    porta_rs232.Open()
                End If

                ' After presenza_rs232_nodo, Var_instring byte 0 must equal the selected node and
                ' byte 1 must be 4; otherwise the read stops before anything is deleted.
                If Not presenza_rs232_nodo(Nodo_selezionato) Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                    GoTo chiudiporta
                End If

                If Not (Var_instring(0) = Nodo_selezionato) Or Not (Var_instring(1) = 4) Then
                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                    GoTo chiudiporta
                End If

                TextBox_ID_Nodo.BackColor = Color.YellowGreen
                TextBox_ID_Nodo.Text = Var_instring(0)

                valore = Var_instring(2)

                ' Splits the low four bits of Var_instring(2) into A_In1 to A_In4, least
                ' significant bit first. For 21 (binary 10101) the loop sets A_In1 True, A_In2
                ' False, A_In3 True and A_In4 False.
                For j = 0 To 3

                    If valore Mod 2 = 0 Then
                        valore_2 = 0
                    Else
                        valore_2 = 1
                    End If

                    ' Halving with Int drops the bit just tested, so the next pass tests the next
                    ' bit.
                    valore = Int(valore / 2)

                    Select Case j
                        Case 0

                            If valore_2 = 0 Then
                                nodo_riga("A_In1") = False
                            Else
                                nodo_riga("A_In1") = True
                            End If

                        Case 1

                            If valore_2 = 0 Then
                                nodo_riga("A_In2") = False
                            Else
                                nodo_riga("A_In2") = True
                            End If

                        Case 2

                            If valore_2 = 0 Then
                                nodo_riga("A_In3") = False
                            Else
                                nodo_riga("A_In3") = True
                            End If

                        Case 3

                            If valore_2 = 0 Then
                                nodo_riga("A_In4") = False
                            Else
                                nodo_riga("A_In4") = True
                            End If

                    End Select

                Next

                ' The high nibble selects the type: zero means Utente and any other value Tecnico,
                ' so for 21 the nibble is 1 and the node is Tecnico. tt keeps the choice for the
                ' node picture at the end.
                valore = Var_instring(2) And &HF0

                valore >>= 4

                If valore = &H0 Then
                    nodo_riga("Tipo_Nodo") = "Utente"
                    tt = "Utente"
                Else
                    nodo_riga("Tipo_Nodo") = "Tecnico"
                    tt = "Tecnico"
                End If

                ''''Descrizione

                If Not descrizione_nodo(Val(Nodo_selezionato)) Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                    GoTo chiudiporta
                End If

                ' Bytes 2 to 17 of the description reply hold a 16-character label; an empty label
                ' is stored as "---".
                descrizione = Converi_Stringa_Rs232(2, 17)

                If descrizione = "" Then
                    descrizione = "---"
                End If

                nodo_riga("Descrizione") = descrizione
                Nodo_etichetta.Text = descrizione

                ' The node's old peripherals and actions are deleted before the node row is saved.
                ' Each Update is followed by Fill, so the dataset reflects the deletion before new
                ' rows are added.
                PerifericheTableAdapter.Elimina_Periferiche_Azioni(nume_nodo)

                Validate()
                Nodo_BindingSource.EndEdit()
                NodoTableAdapter.Update(DatiDataSet.Nodo)
                NodoTableAdapter.Fill(DatiDataSet.Nodo)

                Periferiche_BindingSource.EndEdit()
                PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
                PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)

                Azioni_BindingSource.EndEdit()
                AzioneTableAdapter.Update(DatiDataSet.Azione)
                AzioneTableAdapter.Fill(DatiDataSet.Azione)

                'PROGRAMMAZIONE EASY LETTURA
                easy_funzione = 0 : aziona(0) = Nodo_selezionato : aziona(1) = 7 : aziona(2) = &H8C : aziona(3) = &H40 : aziona(4) = array_tf1 \ 256 : aziona(5) = array_tf1 Mod 256
                ' The frame checksum is the XOR of bytes 0 to 5, stored in byte 6. For node 3: 3
                ' xor 7 xor &H8C xor &H40 xor 2 xor 128 gives &H4A. Discarding the input buffer
                ' first keeps stale bytes out of the reply.
                For j = 0 To 5
                    easy_funzione = easy_funzione Xor aziona(j)
                Next
                aziona(6) = easy_funzione
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(aziona, 0, 7)

                If Not presenza_rs232(67, 5) Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                    GoTo chiudiporta
                End If

                ''''''''''''''''''''''''''''''''''
                ''''''''' Descrizione Allarmi
                ''''''''''''''''''''''''''''''''''

                nodo_riga = DatiDataSet.Nodo.FindByID_Nodo(nume_nodo)

                ' The alarm reply holds four 16-byte labels at offsets 2, 18, 34 and 50. An empty
                ' label leaves its cleared text box empty and its Allarme column unchanged.
                descrizione = Converi_Stringa_Rs232(2, 17)

                If Not descrizione = "" Then
                    All_Text1.Text = descrizione
                    nodo_riga("Allarme_1") = descrizione
                End If

                descrizione = Converi_Stringa_Rs232(18, 33)

                If Not descrizione = "" Then
                    All_Text2.Text = descrizione
                    nodo_riga("Allarme_2") = descrizione
                End If

                descrizione = Converi_Stringa_Rs232(34, 49)

                If Not descrizione = "" Then
                    All_Text3.Text = descrizione
                    nodo_riga("Allarme_3") = descrizione
                End If

                descrizione = Converi_Stringa_Rs232(50, 65)

                If Not descrizione = "" Then
                    All_Text4.Text = descrizione
                    nodo_riga("Allarme_4") = descrizione
                End If

                ''''''''''''''''''''''''''''''''''
                ''''''''' Descrizione USCITE
                ''''''''''''''''''''''''''''''''''

                'PROGRAMMAZIONE EASY LETTURA
                easy_funzione = 0 : aziona(0) = Nodo_selezionato : aziona(1) = 7 : aziona(2) = &H8C : aziona(3) = &H20 : aziona(4) = array_tf2 \ 256 : aziona(5) = array_tf2 Mod 256
                ' Same frame layout and checksum as the alarm request, with the second address;
                ' the reply holds two 16-byte output labels at offsets 2 and 18.
                For j = 0 To 5
                    easy_funzione = easy_funzione Xor aziona(j)
                Next
                aziona(6) = easy_funzione
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(aziona, 0, 7)

                If Not presenza_rs232(35, 5) Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                    GoTo chiudiporta
                End If

                descrizione = Converi_Stringa_Rs232(2, 17)

                If Not descrizione = "" Then
                    Usc_Text1.Text = descrizione
                    nodo_riga("Out_1") = descrizione
                End If

                descrizione = Converi_Stringa_Rs232(18, 33)

                If Not descrizione = "" Then
                    Usc_Text2.Text = descrizione
                    nodo_riga("Out_2") = descrizione
                End If

                ' Saves the alarm and output labels before the peripheral rows are added.
                Validate()
                Nodo_BindingSource.EndEdit()
                NodoTableAdapter.Update(DatiDataSet.Nodo)
                NodoTableAdapter.Fill(DatiDataSet.Nodo)

                'AGGIUNTA PERIFERICHE ALLARMI e PERIFERICHE
                riga_append = DatiDataSet.Periferiche.NewRow

                ' The six fixed rows (AL1NODO to AL4NODO, REL1NODO and REL2NODO) use Numero 0 for
                ' the alarms and 251 (&HFB) and 252 (&HFC) for the relays, and the action rebuild
                ' skips exactly these numbers. An empty label falls back to "Allarme n" or "Out
                ' n".
                riga_append("Tipo") = "AL1NODO"
                riga_append("Numero") = 0
                riga_append("Classe") = "Allarme"
                riga_append("Seriale") = DBNull.Value
                riga_append("Nuovo_Inserimento") = False
                riga_append("Posizione_X") = 88
                riga_append("Posizione_y") = 2

                If Len(All_Text1.Text) = 0 Then
                    riga_append("Descrizione") = "Allarme 1"
                Else
                    riga_append("Descrizione") = All_Text1.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)

                riga_append = DatiDataSet.Periferiche.NewRow
                riga_append("Tipo") = "AL2NODO"
                riga_append("Numero") = 0
                riga_append("Classe") = "Allarme"
                riga_append("Seriale") = DBNull.Value
                riga_append("Nuovo_Inserimento") = False
                riga_append("Posizione_X") = 113
                riga_append("Posizione_y") = 2

                If Len(All_Text2.Text) = 0 Then
                    riga_append("Descrizione") = "Allarme 2"
                Else
                    riga_append("Descrizione") = All_Text2.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)

                riga_append = DatiDataSet.Periferiche.NewRow
                riga_append("Tipo") = "AL3NODO"
                riga_append("Numero") = 0
                riga_append("Classe") = "Allarme"
                riga_append("Seriale") = DBNull.Value
                riga_append("Nuovo_Inserimento") = False
                riga_append("Posizione_X") = 138
                riga_append("Posizione_y") = 2

                If Len(All_Text3.Text) = 0 Then
                    riga_append("Descrizione") = "Allarme 3"
                Else
                    riga_append("Descrizione") = All_Text3.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)

                riga_append = DatiDataSet.Periferiche.NewRow
                riga_append("Tipo") = "AL4NODO"
                riga_append("Numero") = 0
                riga_append("Classe") = "Allarme"
                riga_append("Seriale") = DBNull.Value
                riga_append("Posizione_X") = 163
                riga_append("Posizione_y") = 2
                riga_append("Nuovo_Inserimento") = False

                If Len(All_Text4.Text) = 0 Then
                    riga_append("Descrizione") = "Allarme 4"
                Else
                    riga_append("Descrizione") = All_Text4.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)

                riga_append = DatiDataSet.Periferiche.NewRow
                riga_append("Tipo") = "REL1NODO"
                riga_append("Numero") = &HFB
                riga_append("Classe") = "Contattore"
                riga_append("Seriale") = DBNull.Value
                riga_append("Posizione_X") = 1206
                riga_append("Posizione_y") = 640
                riga_append("Nuovo_Inserimento") = False

                If Len(Usc_Text1.Text) = 0 Then
                    riga_append("Descrizione") = "Out 1"
                Else
                    riga_append("Descrizione") = Usc_Text1.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)

                riga_append = DatiDataSet.Periferiche.NewRow
                riga_append("Tipo") = "REL2NODO"
                riga_append("Numero") = &HFC
                riga_append("Classe") = "Contattore"
                riga_append("Seriale") = DBNull.Value
                riga_append("Posizione_X") = 1304
                riga_append("Posizione_y") = 640
                riga_append("Nuovo_Inserimento") = False

                If Len(Usc_Text2.Text) = 0 Then
                    riga_append("Descrizione") = "Out 2"
                Else
                    riga_append("Descrizione") = Usc_Text2.Text
                End If

                riga_append("Nodo") = nume_nodo
                DatiDataSet.Periferiche.Rows.Add(riga_append)


                ' ID_Perif_sel counts the sub-addresses of a type that occupies several setup
                ' slots. It is reset here so that the first multi-address slot gets sub-type 1.
                ID_Perif_sel = 0

                ' Scans setup slots 0 to 149; each slot that setup_periferica reports present
                ' becomes one Periferiche row whose Numero is the slot index.
                For i = 0 To 149

                    If setup_periferica(Val(Nodo_selezionato), i) Then

                        riga_append = DatiDataSet.Periferiche.NewRow

                        ' Thirteen icons fit on a row. When a fourteenth would be placed, X
                        ' returns to 30 and the row moves down by 60. The thirteenth icon
                        ' (spostamento 12) sits at 30 + 98 × 12 = 1206.
                        If spostamento = 13 Then
                            spostamento = 0
                            in_alto = in_alto + posizione_y
                        End If

                        riga_append("Posizione_X") = posizione_sottoperif + (posizione_x * spostamento)

                        riga_append("Posizione_y") = in_alto

                        ' Byte 58 of the setup reply holds the peripheral type code, and
                        ' Indirizzi_impiegati gives how many slots that type uses.
                        indirizzi_perif = Indirizzi_impiegati(converti_tipo_periferica_stringa(Var_instring(58)))

                        Select Case indirizzi_perif

                            Case Is > 1

                                ' For a type using 3 slots, three present slots in a row get
                                ' sub-types 1, 2 and 3, and the counter then returns to 0. The
                                ' count advances per present slot, so the slots of one peripheral
                                ' must follow one another.
                                If ID_Perif_sel <= indirizzi_perif Then

                                    ID_Perif_sel = ID_Perif_sel + 1
                                    Dim p_user As String = Tipo_sotto_periferica(converti_tipo_periferica_stringa(Var_instring(58)), ID_Perif_sel)
                                    riga_append("Tipo") = p_user

                                    If ID_Perif_sel = indirizzi_perif Then
                                        ID_Perif_sel = 0
                                    End If

                                End If


                            Case Else

                                riga_append("Tipo") = converti_tipo_periferica_stringa(Var_instring(58))

                        End Select

                        ' Byte 59 is stored as Attuatore only when it is below &HC0; otherwise the
                        ' column is left unset.
                        If Var_instring(59) < &HC0 Then

                            riga_append("Attuatore") = Var_instring(59)

                        End If

                        riga_append("Numero") = i
                        riga_append("Seriale") = DBNull.Value
                        riga_append("Nuovo_Inserimento") = False

                        ' The peripheral description comes from bytes 42 to 57 of the setup reply, where ScriviDATI writes it.
                        ' An empty text is stored as "---".
                        descrizione = Converi_Stringa_Rs232(42, 57)

                        If descrizione = "" Then
                            descrizione = "---"
                        End If

                        riga_append("Descrizione") = descrizione
                        riga_append("Nodo") = nume_nodo

                        DatiDataSet.Periferiche.Rows.Add(riga_append)

                        ' Caches the five 4-byte action records at reply bytes 2 to 21: record j
                        ' starts at 2 + 4j, so record 4 spans bytes 18 to 21.
                        For j = 0 To 4
                            dato_binario(i, j, 0) = Var_instring(2 + (j * 4))
                            dato_binario(i, j, 1) = Var_instring(3 + (j * 4))
                            dato_binario(i, j, 2) = Var_instring(4 + (j * 4))
                            dato_binario(i, j, 3) = Var_instring(5 + (j * 4))
                        Next

                        spostamento = spostamento + 1

                    End If

                    ' The slot scan drives the bar between 0 and 80 over 150 steps; the action
                    ' pass below uses 80 to 100.
                    Aggiorna_Barra(Barra, 0, 80, i, 150)

                Next

                ' Peripherals are saved and refilled first so that the rows from
                ' Periferiche_Presenti_Nodo carry the ID_Periferiche each new action row
                ' references.
                Validate()
                Periferiche_BindingSource.EndEdit()
                PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
                PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)

                array_periferiche = PerifericheTableAdapter.Periferiche_Presenti_Nodo(nume_nodo)

                ' Rows with Numero 0, 251 or 252 are the fixed node rows and get no actions. Every
                ' other row reads its records from dato_binario using its Numero as the index.
                For i = 0 To array_periferiche.Rows.Count - 1
                    'non rileggere REL 251 252

                    If array_periferiche.Rows(i)("Numero") = 0 Or array_periferiche.Rows(i)("Numero") = 251 Or array_periferiche.Rows(i)("Numero") = 252 Then

                    Else

                        'AGGIUNTE AZIONI
                        For j = 0 To 4

                            ' A peripheral byte of 250 in any record sets FirmwareNO, which is
                            ' shown as a warning after the read; the record is otherwise handled
                            ' normally.
                            If dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) = 250 Then
                                FirmwareNO = True
                            End If

                            ' A 255 in the node or peripheral byte ends the list, so later records
                            ' of that peripheral are ignored.
                            If dato_binario(array_periferiche.Rows(i)("Numero"), j, 0) = 255 Or dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) = 255 Then
                                Exit For
                            End If

                            riga_azione_1 = DatiDataSet.Azione.NewRow

                            ' Record byte 0 is the target node and byte 1 the target peripheral;
                            ' bytes 2 and 3 are the data pair converted to text below.
                            riga_azione_1("Nodo") = dato_binario(array_periferiche.Rows(i)("Numero"), j, 0)
                            riga_azione_1("Periferica") = dato_binario(array_periferiche.Rows(i)("Numero"), j, 1)

                            'CONVERSIONI BINARIO
                            tipo_perif = ""
                            ' Peripheral numbers 251, 252 and anything below 192 are looked up
                            ' among the saved peripherals by number and node. Higher values carry
                            ' a type code offset by &HC0, so &HC5 converts type 5.
                            If dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) = 251 Or dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) = 252 Or dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) < 192 Then

                                tipo_perif = PerifericheTableAdapter.Estrai_Tipo(dato_binario(array_periferiche.Rows(i)("Numero"), j, 1), dato_binario(array_periferiche.Rows(i)("Numero"), j, 0))

                            Else

                                tipo_perif = converti_tipo_periferica_stringa(dato_binario(array_periferiche.Rows(i)("Numero"), j, 1) - &HC0)

                            End If

                            ' When byte 3 is &HFE, Dato_H is fixed to "RL NODO-v1" and Dato_L is
                            ' converted from byte 2 with that text as the high part.
                            If dato_binario(array_periferiche.Rows(i)("Numero"), j, 3) = &HFE Then ' funzione nodo panico

                                If Not tipo_perif = "" Then
                                    riga_azione_1("Dato_H") = "RL NODO-v1"
                                    riga_azione_1("Dato_L") = converti_dato_l_stringa(converti_tipo_periferica_value(tipo_perif), converti_dato_h_value(tipo_perif, "RL NODO-v1", 0), dato_binario(array_periferiche.Rows(i)("Numero"), j, 2))
                                Else
                                    riga_azione_1("Dato_H") = "RL NODO-v1"
                                    riga_azione_1("Dato_L") = "#" & dato_binario(array_periferiche.Rows(i)("Numero"), j, 2).ToString & "#"
                                End If

                            Else

                                ' With a known type, both bytes go through the type-specific
                                ' converters. With an empty tipo_perif the raw bytes are kept as
                                ' "#n#", so 17 becomes "#17#", here and in the &HFE branch.
                                If Not tipo_perif = "" Then
                                    riga_azione_1("Dato_H") = converti_dato_h_stringa(converti_tipo_periferica_value(tipo_perif), dato_binario(array_periferiche.Rows(i)("Numero"), j, 2))
                                    riga_azione_1("Dato_L") = converti_dato_l_stringa(converti_tipo_periferica_value(tipo_perif), dato_binario(array_periferiche.Rows(i)("Numero"), j, 2), dato_binario(array_periferiche.Rows(i)("Numero"), j, 3))
                                Else
                                    riga_azione_1("Dato_H") = "#" & dato_binario(array_periferiche.Rows(i)("Numero"), j, 2).ToString & "#"
                                    riga_azione_1("Dato_L") = "#" & dato_binario(array_periferiche.Rows(i)("Numero"), j, 3).ToString & "#"
                                End If

                            End If

                            riga_azione_1("ID_Periferica") = array_periferiche.Rows(i)("ID_Periferiche")

                            DatiDataSet.Azione.Rows.Add(riga_azione_1)

                            ' Each action is saved and the table refilled right after it is added,
                            ' one database round trip per record.
                            Validate()
                            Azioni_BindingSource.EndEdit()
                            AzioneTableAdapter.Update(DatiDataSet.Azione)
                            AzioneTableAdapter.Fill(DatiDataSet.Azione)

                        Next

                    End If

                    ' Completes the bar from 80 to 100 over the peripheral rows.
                    Aggiorna_Barra(Barra, 80, 100, i, array_periferiche.Rows.Count - 1)

                Next

                'ULTIMA PROGRAMMAZIONE EASY ET SERIAL
                easy_funzione = 0 : aziona(0) = Nodo_selezionato : aziona(1) = 7 : aziona(2) = &H8C : aziona(3) = &H2 : aziona(4) = 3 : aziona(5) = 0
                ' Final request, with the same checksum scheme; its reply carries the card serial
                ' in bytes 2 and 3.
                For j = 0 To 5
                    easy_funzione = easy_funzione Xor aziona(j)
                Next
                aziona(6) = easy_funzione
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(aziona, 0, 7)

                If Not presenza_rs232(5, 5) Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                    GoTo chiudiPorta
                End If

                ' Serial bytes are read high byte first: &H12 and &H34 give 18 × 256 + 52 = 4660.
                Seriale_card.Text = Format((Var_instring(2) * 256 + Var_instring(3)), "")

                ' The node's map label and picture are found by name with the node number
                ' appended, so node 3 selects Etichetta_nodo3 and Pictur_nodo3.
                Controls("Etichetta_nodo" & Format(Nodo_selezionato, "")).Text = Nodo_etichetta.Text

                If tt = "Utente" Then
                    ' The image path is built from the current working directory, so it depends on
                    ' where the program was started.
                    Me.Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/Nodo_grigio.jpg")
                End If

                If tt = "Tecnico" Then
                    Me.Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/Tecnico_grigio.jpg")
                End If

                MessaggioComunicazione("Connessione riuscita! OK ", False, True)

                AddHandler All_Text1.TextChanged, AddressOf All_Text1_TextChanged
                AddHandler All_Text2.TextChanged, AddressOf All_Text2_TextChanged
                AddHandler All_Text3.TextChanged, AddressOf All_Text3_TextChanged
                AddHandler All_Text4.TextChanged, AddressOf All_Text4_TextChanged
                AddHandler Usc_Text1.TextChanged, AddressOf Usc_Text1_TextChanged
                AddHandler Usc_Text2.TextChanged, AddressOf Usc_Text2_TextChanged
                AddHandler Nodo_etichetta.TextChanged, AddressOf Nodo_etichetta_TextChanged

                modifica_database = True

        End Select

        If FirmwareNO Then
            MsgBox("ATTENZIONE !!! Firmware xx.xx " & Chr(13) & Chr(13) & "Versione Firmware precedente modalità solo Lettura")
        End If

chiudiPorta:

        ' Reached on normal completion, from every failed check by GoTo, and from the error
        ' handler; the port is closed only if it is open.
        If porta_rs232.IsOpen = True Then

            porta_rs232.Close()

        End If

        Barra.Visible = False

        Exit Sub

tratta_errore:

        MsgBox(Err.Description)

        ' Resume clears the error and jumps to the cleanup. Rows already deleted, added or saved
        ' before the error remain as they are.
        Resume chiudiPorta

    End Sub

End Class
