' Handles the node technical panel's archive actions over the serial link: enabling and disabling
' a profile number, wiping the node's memory, reading its alarm inputs and card serial, and saving
' the panel fields to the Nodo table. The profile and wipe buttons only validate input and pass a
' command tag and Nodo_selezionato to Verifica_Connessione. Each serial routine follows the same
' pattern: open porta_rs232, call presenza_rs232_nodo, check that Var_instring echoes the node
' with type 4, send XOR-checksummed frames, wait on presenza_rs232, and close the port at esci.
' Leggi_set_nodo sets Allarme1 to Allarme4, which Salva_set_nodo writes into the node's row.
Imports Microsoft.VisualBasic.Strings
Imports System.IO
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Accepts a profile number from 1 through 2000. The text is compared with numbers by
    ''' late-bound conversion, so non-numeric input raises an error that the handler shows in a
    ''' message box. Out-of-range input clears both the number and the password fields before
    ''' returning.
    ''' </summary>
    Private Sub Button_abilita_profilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_abilita_profilo.Click
        'abilitazione profili
        On Error GoTo err_
        If Len(TextBox_n_profilo.Text) > 0 Then
            If Format(TextBox_n_profilo.Text, "") < 1 Or Format(TextBox_n_profilo.Text, "") > 2000 Then
                TextBox_password.Text = ""
                TextBox_n_profilo.Text = ""
                MessaggioComunicazione("Numero ERRATO !! non compreso tra 0 e 2000 !!", True, True)
                Exit Sub
            Else
                ' Passes the enable tag and the selected node to Verifica_Connessione; nothing is
                ' written to the port from this handler.
                Verifica_Connessione("Nodo", "N/Nodo-ProfiliAbilita", Nodo_selezionato)
            End If
        Else
            ' An empty field leaves the other fields as they are.
            MessaggioComunicazione("Nessun Numero inserito tra 0 e 2000 !!", True, True)
        End If
esci:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci

    End Sub

    ''' <summary>
    ''' Uses the same 1 to 2000 check as the enable button. On valid input it also clears both
    ''' access checkboxes and the password before passing the disable tag to Verifica_Connessione.
    ''' </summary>
    Private Sub Button_disabilita_profilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_disabilita_profilo.Click
        'disabilitazione profili
        On Error GoTo err_
        If Len(TextBox_n_profilo.Text) > 0 Then
            If Format(TextBox_n_profilo.Text, "") < 1 Or Format(TextBox_n_profilo.Text, "") > 2000 Then
                TextBox_password.Text = ""
                TextBox_n_profilo.Text = ""
                MessaggioComunicazione("Numero ERRATO !! non compreso tra 0 e 2000 !!", True, True)
                Exit Sub
            Else
                CheckBox_Accessi.Checked = False
                CheckBox_Lavoro.Checked = False
                TextBox_password.Text = ""
                Verifica_Connessione("Nodo", "N/Nodo-ProfiliDisabilita", Nodo_selezionato)
            End If
        Else
            MessaggioComunicazione("Nessun Numero inserito tra 0 e 2000 !!", True, True)
        End If
esci:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci
    End Sub


    ''' <summary>
    ''' Only passes the wipe tag to Verifica_Connessione; the confirmation prompt and the serial
    ''' writes are in Azzera_Archivi_nodo.
    ''' </summary>
    Private Sub Button_azzera_Archivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_azzera_Archivi.Click
        Verifica_Connessione("Nodo", "N/Nodo-AzzeraArchivi", Nodo_selezionato)
    End Sub


    ''' <summary>
    ''' Overwrites node memory block by block after a Yes/No prompt whose default is No. Each write
    ''' frame is: node, frame length, command &amp;H82, data count, address high and low, data, then
    ''' the XOR of all preceding bytes. With 64 data bytes that makes 6 + 64 + 1 = 71 (&amp;H47)
    ''' bytes. Each frame must be acknowledged by presenza_rs232 before the next one is sent. The
    ''' first failure stops the sequence, and blocks written before it stay overwritten.
    ''' </summary>
    Private Sub Azzera_Archivi_nodo()
        '------------------------------------------------------------------------------------
        ' AZZERA L ARCHIVIO DEL NODO
        '------------------------------------------------------------------------------------
        On Error GoTo err_
        Dim buffer_out(100) As Byte
        Dim i1 As Integer
        Dim indirizzo As Long
        Dim indirizzo_H, indirizzo_L, check As Byte
        Dim ci As Integer

        Dim risposta As Integer
        Dim log As String
        log = "ATTENZIONE !! Azzerando la memoria" & Chr(13) & _
              "Tutte le  precedenti configurazioni verranno RIMOSSE." & Chr(13) & Chr(13) & _
              "VUOI Continuare?"

        risposta = MsgBox(log, vbYesNo + vbQuestion + vbDefaultButton2, "Procedura Azzeramento Dati ")
        Select Case risposta
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                GoTo esci
            Case vbYes
                Barra_par.Value = 0
                Barra_par.Visible = True
        End Select

        'porta seriale --------------------------------------------------------------------
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        'attivazione del nodo da comandare
        If presenza_rs232_nodo(Nodo_selezionato) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo esci
        End If
        ' presenza_rs232_nodo leaves the reply in Var_instring. The node must echo its own number
        ' in byte 0 and report 4 in byte 1; otherwise nothing is written.
        If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
            'il dispositivo collegato non e' o non risponde
            MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
            GoTo esci
        End If
        ' The data area is bytes 6 to 69. Filling up to 71 does no harm, because byte 70 is
        ' replaced by the checksum and byte 71 is never sent.
        For ci = 6 To 71
            buffer_out(ci) = &HFF
        Next
        For i1 = 0 To 249
            ' Writes 250 blocks of 64 bytes starting at &HC000. The last block starts at &HC000 +
            ' 249*64 = &HFE40, so the high byte is at most 254 and fits the Byte variable.
            indirizzo = &HC000 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            ' The checksum covers header and data, indices 0 to 69. check is reset to 0 for each
            ' frame, so bytes from earlier frames do not carry over.
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            ' A length of &H47 = 71 sends indices 0 to 70, which includes the checksum.
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If
            ' Maps block index 0..249 onto the 0 to 30 band of the progress bar; each later region
            ' uses its own band up to 100.
            Aggiorna_Barra(Barra_par, 0, 30, i1, 249)
        Next i1
        For i1 = 0 To 4
            ' Five more all-&HFF blocks, from &H79C0 to &H7AFF. This region does not move the
            ' progress bar.
            indirizzo = &H79C0 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If

        Next i1
        ' Refills the data with &HFF, except that each index whose value plus one is a multiple of
        ' 8 gets 63. For example, indices 7, 15 and 23 get 63; these are data offsets 1, 9 and 17,
        ' so every 8-byte group in the block holds 63 in its second byte.
        For ci = 6 To 71
            buffer_out(ci) = &HFF
            If (ci + 1) Mod 8 = 0 Then buffer_out(ci) = 63
        Next
        For i1 = 0 To 249
            ' 250 blocks from &H8000 carry this patterned data while the bar moves from 30 to 50.
            indirizzo = &H8000 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If
            Aggiorna_Barra(Barra_par, 30, 50, i1, 249)
        Next i1
        ' Returns to all-&HFF data; otherwise the 63 pattern would stay in the buffer for the
        ' remaining regions.
        For ci = 6 To 71
            buffer_out(ci) = &HFF
        Next
        For i1 = 0 To 39
            ' 40 blocks from &H5A80; the last one starts at &H5A80 + 39*64 = &H6440.
            indirizzo = &H5A80 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If
            Aggiorna_Barra(Barra_par, 50, 60, i1, 39)
        Next i1

        For i1 = 0 To 49
            ' 50 blocks starting at &H5B48, which lies inside the range just written from &H5A80.
            ' Both passes write &HFF, so their order does not change the result.
            indirizzo = &H5B48 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If
            Aggiorna_Barra(Barra_par, 60, 70, i1, 49)
        Next i1

        For ci = 6 To 71
            buffer_out(ci) = &HFF
        Next
        For i1 = 0 To 149
            ' 150 blocks from 1024 (&H400), ending at 1024 + 150*64 - 1 = 10623.
            indirizzo = 1024 + (i1 * 64) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = &H47
            buffer_out(2) = &H82
            buffer_out(3) = 64
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 69
                check = check Xor buffer_out(ci)
            Next
            buffer_out(70) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, &H47)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If
            Aggiorna_Barra(Barra_par, 70, 85, i1, 149)
        Next i1

        For i1 = 0 To 5
            ' Six 16-byte blocks covering 640 to 735 use a shorter frame: 6 header + 16 data +
            ' checksum = 23 bytes. The checksum sits at index 22 and covers indices 0 to 21. Data
            ' bytes 6 to 21 still hold &HFF from the last fill.
            indirizzo = 640 + (i1 * 16) 'indirizzo memoria
            indirizzo_H = indirizzo \ 256
            indirizzo_L = indirizzo Mod 256
            'preparazione della stringa
            buffer_out(0) = Nodo_selezionato
            buffer_out(1) = 23
            buffer_out(2) = &H82
            buffer_out(3) = 16
            buffer_out(4) = indirizzo_H
            buffer_out(5) = indirizzo_L
            check = 0
            For ci = 0 To 21
                check = check Xor buffer_out(ci)
            Next
            buffer_out(22) = check
            'spedizione dati
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, 23)
            'controllo ricezione confermata
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                GoTo esci
            End If
            Aggiorna_Barra(Barra_par, 85, 100, i1, 5)
        Next i1
        ' attivazione salvataggio struttura-flash
        check = 0
        ' A final two-byte write of &HFF,&HFF to address &H300. The length is 9 = 6 header + 2
        ' data + checksum. presenza_rs232 gets 5 as its second argument here instead of 2, and the
        ' memory is reported as cleared only when it succeeds.
        indirizzo = &H300 'indirizzo memoria
        buffer_out(0) = Nodo_selezionato
        buffer_out(1) = 9
        buffer_out(2) = &H82
        buffer_out(3) = 2
        buffer_out(4) = indirizzo \ 256 : buffer_out(5) = indirizzo Mod 256 'indirizzo
        buffer_out(6) = &HFF : buffer_out(7) = &HFF 'dato low / dato hi
        For ci = 0 To 7
            check = check Xor buffer_out(ci)
        Next
        buffer_out(8) = check
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(buffer_out, 0, 9)
        'controllo ricezione confermata
        If presenza_rs232(3, 5) = False Then
            'niente e connettere il dispositivo
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo esci
        Else
            'presenza del nodo  ok
            MessaggioComunicazione("Memoria Azzerata !!", False, True)
        End If
esci:
        ' Every exit, including a No answer and errors via Resume esci, passes through here, so
        ' the port is closed and the bar hidden.
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Barra_par.Visible = False
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci
    End Sub

    ''' <summary>
    ''' Reads the node's status in two steps. Byte 2 of the presence reply holds the four alarm
    ''' inputs in its low nibble and the user/technician type in its high nibble; a second request
    ''' then returns the card serial. The second exchange reuses Var_instring, so the status byte
    ''' must be decoded before that request is sent.
    ''' </summary>
    Private Sub Leggi_set_nodo()
        'lettura del set parametri programmabili per nodo INFO IN CODICE 
        On Error GoTo err_
        Dim k, y, numero As Integer
        Dim codice(249, 4, 3) As Byte
        Dim check As Byte
        Dim buffer(100) As Byte
        ' Cleared first, so a failed read never shows the previous node's serial.
        Seriale_card.Text = ""
        'porta seriale --------------------------------------------------------------------
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        'attivazione del nodo da comandare
        If presenza_rs232_nodo(Nodo_selezionato) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo esci
        End If
        If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
            'il dispositivo collegato non e' o non risponde
            MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
            GoTo esci
        Else
            'il dispositivo e' presente-riempo la linea 1
            TextBox_ID_Nodo.BackColor = Color.YellowGreen
            TextBox_ID_Nodo.Text = Var_instring(0)
            numero = Var_instring(2) 'nodo
            ' Takes the low four bits one at a time: Mod 2 gives the current bit, and Int(numero /
            ' 2) shifts right. With status 37 (binary 100101) the bits are 1, 0, 1, 0, so inputs 1
            ' and 3 show AllarmON and Allarme1 and Allarme3 become True.
            For k = 0 To 3
                If numero Mod 2 = 0 Then y = 0 Else y = 1
                numero = Int(numero / 2)
                Select Case k
                    Case 0

                        If y = 0 Then
                            ' Images load from Resources under the current working directory. A
                            ' missing file raises an error that err_ reports.
                            All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                            Allarme1 = False
                        Else
                            All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmON.png")
                            Allarme1 = True
                        End If
                    Case 1

                        If y = 0 Then
                            All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                            Allarme2 = False
                        Else
                            All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmON.png")
                            Allarme2 = True
                        End If
                    Case 2

                        If y = 0 Then
                            All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                            Allarme3 = False
                        Else
                            All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmON.png")
                            Allarme3 = True
                        End If
                    Case 3

                        If y = 0 Then
                            All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmOFF.png")
                            Allarme4 = False
                        Else
                            All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/AllarmON.png")
                            Allarme4 = True
                        End If
                End Select

            Next k
            'utente / tecnico
            numero = Var_instring(2) And 240
            ' Mask 240 keeps the high nibble and the shift moves it down. With 37: 37 And 240 =
            ' 32, and 32 >> 4 = 2, so the type is Tecnico; only 0 gives Utente.
            numero = numero >> 4
            Dim Allarme_tipo As String
            If numero = 0 Then
                Allarme_tipo = "Utente"
            Else
                Allarme_tipo = "Tecnico"
            End If

            'RICHIESTA PASSWORD e identificativo utente e seriale card
            check = &H0 : buffer(0) = Nodo_selezionato : buffer(1) = 7 : buffer(2) = &H8C : buffer(3) = 2 : buffer(4) = 3
            ' Request frame: node, length 7, command &H8C, then 2, 3, 0, with the XOR of bytes 0
            ' to 5 at index 6.
            buffer(5) = 0
            For y = 0 To 5
                check = check Xor buffer(y)
            Next
            buffer(6) = check
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer, 0, 7)
            'controllo ricezione confermata
            If presenza_rs232(5, 5) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo esci
            End If


            ' The reply has overwritten Var_instring, and bytes 2 and 3 now hold the card serial,
            ' high then low. Both 255 means no card. Otherwise, for example, 1 and 44 give 1*256 +
            ' 44 = 300.
            If Val(Var_instring(2)) = 255 And Val(Var_instring(3)) = 255 Then
                Seriale_card.Text = "----"
                Seriale_card.BackColor = Color.Gray
            Else
                Seriale_card.BackColor = Color.Yellow
                Seriale_card.Text = Format(Var_instring(2) * 256 + Var_instring(3), "")
            End If
            MessaggioComunicazione("Connessione riuscita! OK ", False, True)

        End If

esci:
        ' Reached on success, on every failure and through the error handler, so the port is
        ' closed in every case.
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume esci
    End Sub


    ''' <summary>
    ''' Asks for confirmation, then copies the panel fields and the Allarme1 to Allarme4 flags into
    ''' the node's DataSet row and writes it back through NodoTableAdapter. Answering No reloads the
    ''' technical panel through Pannello_tecnico_nodo instead.
    ''' </summary>
    Private Sub Salva_set_nodo()
        '-----------------------------
        Dim id_prog As Integer
        Dim risposta As Integer
        Dim R1 As DataRow
        '-----------------------------
        On Error GoTo Err_

        risposta = MsgBox("Vuoi Salvare Set-Parametri ?", vbYesNo + vbQuestion + vbDefaultButton2, "Decidi")

        Select Case risposta
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                Pannello_tecnico_nodo()
                GoTo esci
            Case vbYes
        End Select

        ' The row is found by database ID, which is obtained from the node number. If no row
        ' matches, R1 is Nothing and the first assignment raises an error that the handler reports
        ' before anything is saved.
        id_prog = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
        R1 = Me.DatiDataSet.Nodo.FindByID_Nodo(id_prog)
        R1.Item("Descrizione") = Nodo_etichetta.Text
        R1.Item("Tipo_Nodo") = Classe_Nodo_Tipo.Text
        R1.Item("Allarme_1") = All_Text1.Text
        R1.Item("Allarme_2") = All_Text2.Text
        R1.Item("Allarme_3") = All_Text3.Text
        R1.Item("Allarme_4") = All_Text4.Text

        R1.Item("Out_1") = Usc_Text1.Text
        R1.Item("Out_2") = Usc_Text2.Text

        ' An empty Sedi box leaves the stored value unchanged rather than blanking it.
        If Len(TextBox_Id_sedi.Text) <> 0 Then R1.Item("Sedi") = TextBox_Id_sedi.Text

        ' Boolean flags as they were last set, for example by Leggi_set_nodo's decoding of the
        ' input bits.
        R1.Item("A_In1") = Allarme1
        R1.Item("A_In2") = Allarme2
        R1.Item("A_In3") = Allarme3
        R1.Item("A_In4") = Allarme4

        ' Validate and EndEdit push pending edits from bound controls into the row before Update;
        ' without them, an edit still open in a control would not reach the database. tabella_nodi
        ' is then reloaded to match the saved table.
        Me.Validate()
        Me.Nodo_BindingSource.EndEdit()
        Me.NodoTableAdapter.Update(Me.DatiDataSet.Nodo)
        tabella_nodi = NodoTableAdapter.GetData()

        ' Reset only after Update has succeeded; an error during Update jumps past this line.
        modifica_nodi_set = False

        'invio il messaggio di salvataggio avvenuto 
        MessaggioComunicazione("Parametri Salvati !!! OK ", False, True)

        'rinomino lo screen con il suo nome e reset campi

        Me.Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/interroga.png")
        ' Controls are looked up by a name built from the node number; for example, node 12 gives
        ' Etichetta_nodo12. A missing control raises an error, but only after the database has
        ' already been written.
        Me.Controls("Etichetta_nodo" & Format(Nodo_selezionato, "")).Text = Nodo_etichetta.Text
        'reset pulsanti
        Button_salva_set.Visible = False
        Invia_Dati.Visible = True
esci:
        Exit Sub
Err_:
        MsgBox(Err.Description)
        Resume esci
    End Sub

End Class
