' Sends a node's whole configuration over the serial port after the user confirms. It first builds
' one 69-byte map record per peripheral in an in-memory table from the database rows. It then
' transmits, in fixed order, a description frame, a parameter frame, 250 map frames, six text
' frames for consecutive EEPROM addresses, and a closing frame. Each frame holds the node number,
' its own length in byte 1, a command byte, the payload and an XOR checksum of every earlier byte.
' After each write a presenza_rs232 check must pass, or the sequence stops. Every exit, including
' runtime errors, goes through the prec label, which closes the port and hides the progress bar.
Imports WelneRen.Modulo
Imports System.IO

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds all frames from the database before sending any, so a lookup failure during building
    ''' aborts before the node receives anything.
    ''' </summary>
    Private Sub ScriviDATI()

        ' A runtime error jumps to errore, which shows the message and resumes at prec, so the
        ' port is still closed.
        On Error GoTo errore

        Dim y, x As Integer
        Dim Parametro_Nodo_descrizione As String
        Dim Datatable_temp As DataTable
        Dim Periferica_Precedente, indice As Integer
        ' Indexed by peripheral number, one 69-byte record per row, so only peripheral numbers 0
        ' to 249 have a record.
        Dim MAPPA_trx(249, 68) As Byte   ' ricezione dati di una mappa 
        ' Reused for every frame; the largest frame sent is 69 bytes.
        Dim Buffer_trans(100) As Byte       ' invio dati  
        Dim byte_check As Byte
        Dim PARAMETRO_NODO As DataTable
        Dim messaggio As String
        Dim buttonStyle As Integer
        Dim ID_nodo_selez As Integer

        Dim indirizzo_eeprom As Integer

        ID_nodo_selez = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)

        PARAMETRO_NODO = NodoTableAdapter.EstraiParametroNodo(Nodo_selezionato)


        ' With FirmwareNO set nothing is written; control goes straight to the cleanup at prec.
        If FirmwareNO Then
            MsgBox("ATTENZIONE !!! Firmware xx.xx " & vbCr & vbCr & "Versione Firmware precedente modalità solo Lettura")
            GoTo prec
        End If

        messaggio = "ATTENZIONE !! " & vbCr & "Trasferimento Configurazione Al Nodo" & vbCr & "Le precedenti configurazioni verranno RIMOSSE." & vbCr & vbCr & "VUOI Continuare?"
        ' 292 = 4 (Yes/No) + 32 (question icon) + 256 (second button default), so No is
        ' preselected; MsgBox returns 6 for Yes and 7 for No.
        buttonStyle = 292

        Select Case MsgBox(messaggio, buttonStyle, "Procedura Trasferimento Dati ")
            Case 7
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)

            Case 6

                ' The port is opened only on the Yes path and is closed again at prec.
                If Not porta_rs232.IsOpen Then porta_rs232.Open()

                ' ************************** 13/09/2011 **********************
                If Not presenza_rs232_nodo(Nodo_selezionato) Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True) : GoTo prec
                ' The reply must echo the selected node in Var_instring(0) and carry 4 in
                ' Var_instring(1), otherwise the transfer stops.
                If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True) : GoTo prec
                Dim Versione_nodo As Byte


                Versione_nodo = Var_instring(2)
                'array buffer mappa 
                For y = 0 To 249
                    For x = 0 To 68
                        ' 255 marks an unused byte; a record whose byte 0 is still 255 after the
                        ' database loop gets a default header before sending.
                        MAPPA_trx(y, x) = 255
                    Next
                Next
                ' -1 means no peripheral record has been started yet.
                Periferica_Precedente = -1

                ' Action slot within the current record; slot n occupies bytes 4+4n to 7+4n.
                indice = 0
                Barra.Value = 0
                Barra.Visible = True

                ' A new record starts only when Periferiche_Numero changes, so rows of one
                ' peripheral must be consecutive for their actions to share a record.
                Datatable_temp = PerifericheTableAdapter.GetArchivio_Periferiche_Azioni(ID_nodo_selez)

                For y = 0 To Datatable_temp.Rows.Count - 1

                    If IsDBNull(Datatable_temp.Rows(y)("Periferiche_Numero")) = False Then
                        If Datatable_temp.Rows(y)("Periferiche_Numero") <> Periferica_Precedente Then
                            ' Numbers 0, 251 and 252 get no record of their own; their action rows
                            ' keep filling the record and slots already in use.
                            If Datatable_temp.Rows(y)("Periferiche_Numero") <> 0 And Datatable_temp.Rows(y)("Periferiche_Numero") <> 251 And Datatable_temp.Rows(y)("Periferiche_Numero") <> 252 Then
                                ' nuova periferica 
                                indice = 0
                                Periferica_Precedente = Datatable_temp.Rows(y)("Periferiche_Numero")
                                ' Header bytes: node number from the row, frame length 69, command
                                ' 50, peripheral number.
                                MAPPA_trx(Periferica_Precedente, 0) = Datatable_temp.Rows(y)("Nodo_Numero")  ' x nodo 
                                MAPPA_trx(Periferica_Precedente, 1) = 69
                                MAPPA_trx(Periferica_Precedente, 2) = 50 'Operazione
                                MAPPA_trx(Periferica_Precedente, 3) = Datatable_temp.Rows(y)("Periferiche_Numero")
                                'inserimento etichetta
                                For x = 0 To Len(Datatable_temp.Rows(y)("Periferiche_Descrizione")) - 1
                                    ' Only character codes 32 to 122 are copied, starting at byte
                                    ' 44; any other character leaves 255 at its position.
                                    If Asc(Mid((Datatable_temp.Rows(y)("Periferiche_Descrizione")), x + 1, 1)) > 31 And Asc(Mid((Datatable_temp.Rows(y)("Periferiche_Descrizione")), x + 1, 1)) < 123 Then
                                        MAPPA_trx(Periferica_Precedente, 44 + x) = Asc(Mid((Datatable_temp.Rows(y)("Periferiche_Descrizione")), x + 1, 1))

                                    End If
                                Next
                                ' tipo periferica
                                MAPPA_trx(Periferica_Precedente, 60) = converti_tipo_periferica_value(Datatable_temp.Rows(y)("Periferiche_Tipo"))
                                '  attuatore associato

                                If IsDBNull(Datatable_temp.Rows(y)("Periferiche_Attuatore")) = False Then
                                    ' The actuator byte stays 255 when the column is null.
                                    MAPPA_trx(Periferica_Precedente, 61) = Datatable_temp.Rows(y)("Periferiche_Attuatore")
                                End If
                            End If
                        End If
                    End If
                    'inserisce azioni alla periferica
                    If IsDBNull(Datatable_temp.Rows(y)("Azione_Nodo")) = False And IsDBNull(Datatable_temp.Rows(y)("Azione_Periferica")) = False Then
                        ' Slot bytes are node, peripheral, data H and data L; for example indice 2
                        ' fills bytes 12 to 15.
                        MAPPA_trx(Periferica_Precedente, 4 + indice * 4) = Datatable_temp.Rows(y)("Azione_Nodo")
                        MAPPA_trx(Periferica_Precedente, 5 + indice * 4) = Datatable_temp.Rows(y)("Azione_Periferica")

                        Dim Periferica_tipo As String = ""
                        ' When the row's peripheral type is null, Periferica_tipo stays empty and
                        ' the check below aborts the transfer.
                        If IsDBNull(Datatable_temp.Rows(y)("Periferiche_Tipo")) = False Then ' la periferica esiste
                            ' Values 251, 252 or below 192 get their type by database lookup on
                            ' peripheral and node; other values hold a type code offset by 192, so
                            ' 195 becomes converti_tipo_periferica_stringa(3).
                            If Datatable_temp.Rows(y)("Azione_Periferica") = 251 Or Datatable_temp.Rows(y)("Azione_Periferica") = 252 Or Datatable_temp.Rows(y)("Azione_Periferica") < 192 Then

                                Periferica_tipo = PerifericheTableAdapter.Estrai_Tipo(Datatable_temp.Rows(y)("Azione_Periferica"), Datatable_temp.Rows(y)("Azione_Nodo"))
                                ' controllo periferica di un nodo esterno

                            Else
                                Periferica_tipo = converti_tipo_periferica_stringa(Datatable_temp.Rows(y)("Azione_Periferica") - 192)
                            End If

                        End If

                        Dim controll_H As String = ""
                        Dim control_L As String = ""

                        ' Null data columns reach the converters as empty strings.
                        If IsDBNull(Datatable_temp.Rows(y)("Azione_Dato_H")) = False Then
                            controll_H = Datatable_temp.Rows(y)("Azione_Dato_H")

                        End If
                        If IsDBNull(Datatable_temp.Rows(y)("Azione_Dato_L")) = False Then
                            control_L = Datatable_temp.Rows(y)("Azione_Dato_L")

                        End If

                        If IsDBNull(Periferica_tipo) = True Then
                            MessaggioComunicazione("Attenzione !!! Operazione Annullata Periferica N. " & Format(Datatable_temp.Rows(y)("Periferiche_Numero")) & " Inesistente", True, True)
                            GoTo prec
                        Else

                            ' An empty type stops the whole transfer; no frame has been written at
                            ' this point.
                            If Periferica_tipo = "" Then
                                MessaggioComunicazione("Attenzione !!! Operazione Annullata Periferica N. " & Format(Datatable_temp.Rows(y)("Periferiche_Numero")) & " Inesistente", True, True)
                                GoTo prec
                            End If
                        End If

                        ' For "RL NODO-v1" the L value goes in the H byte and byte 7 is set to
                        ' 254.
                        If controll_H = "RL NODO-v1" Then
                            MAPPA_trx(Periferica_Precedente, 6 + indice * 4) = converti_dato_l_value(Periferica_tipo, controll_H, control_L)
                            MAPPA_trx(Periferica_Precedente, 7 + indice * 4) = 254 '  entra in modalità  rl nodo
                        Else
                            MAPPA_trx(Periferica_Precedente, 6 + indice * 4) = converti_dato_h_value(Periferica_tipo, controll_H, control_L)
                            MAPPA_trx(Periferica_Precedente, 7 + indice * 4) = converti_dato_l_value(Periferica_tipo, controll_H, control_L)
                        End If

                    End If

                    ' indice advances on every row, with or without an action, and stops at 5, so
                    ' later rows of the same peripheral keep overwriting slot 5 (bytes 24 to 27).
                    If indice < 5 Then
                        indice = indice + 1
                    End If
                Next

                ' With the default "---" every dash is skipped, so all 16 description bytes stay
                ' 255.
                Parametro_Nodo_descrizione = "---"
                ChangeProgBarColor(Barra, ProgressBarColor.Green)
                If IsDBNull(PARAMETRO_NODO.Rows(0)("Descrizione")) = False Then Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Descrizione")
                For y = 0 To 15
                    ' Description area is bytes 3 to 18.
                    Buffer_trans(3 + y) = 255
                Next
                For y = 1 To Len(Parametro_Nodo_descrizione)
                    ' Character y goes to byte 2+y; a dash (code 45) is skipped and leaves 255.
                    If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then Buffer_trans(3 + y - 1) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                Next

                ' Header: node, frame length 20, command 25.
                Buffer_trans(0) = Val(Nodo_selezionato) ' nodo 
                Buffer_trans(1) = 20
                Buffer_trans(2) = 25

                byte_check = 0
                ' XOR of bytes 0 to 18 becomes checksum byte 19.
                For x = 0 To 19 - 1
                    byte_check = byte_check Xor Buffer_trans(x)
                Next
                Buffer_trans(19) = byte_check

                ' Clearing the input first lets the reply check see only the answer to this frame.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Buffer_trans, 0, 20) ' trasmette i dati 
                If Not presenza_rs232(4, 2) Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True) : GoTo prec

                ' Progress to 5 percent after the description is acknowledged.
                Aggiorna_Barra(Barra, 0, 5, 100, 100)

                'trasmette parametri
                Buffer_trans(0) = Val(Nodo_selezionato) ' nodo 
                Buffer_trans(1) = 5
                Buffer_trans(2) = 27

                ' Flag byte: bits 0 to 3 from A_In1 to A_In4, upper nibble 240 for a Tecnico node;
                ' A_In1, A_In3 and Tecnico give 1+4+240 = 245, and the maximum 255 still fits a
                ' Byte.
                Buffer_trans(3) = 0
                If PARAMETRO_NODO.Rows(0)("A_In1") = True Then
                    Buffer_trans(3) = Buffer_trans(3) + 1
                End If
                If PARAMETRO_NODO.Rows(0)("A_In2") = True Then
                    Buffer_trans(3) = Buffer_trans(3) + 2
                End If
                If PARAMETRO_NODO.Rows(0)("A_In3") = True Then
                    Buffer_trans(3) = Buffer_trans(3) + 4
                End If
                If PARAMETRO_NODO.Rows(0)("A_In4") = True Then
                    Buffer_trans(3) = Buffer_trans(3) + 8
                End If
                If PARAMETRO_NODO.Rows(0)("Tipo_Nodo") = "Tecnico" Then
                    Buffer_trans(3) = Buffer_trans(3) + 240
                End If
                byte_check = 0
                ' 5-2 = 3, so bytes 0 to 3 are XORed into byte 4.
                For x = 0 To 5 - 2
                    byte_check = byte_check Xor Buffer_trans(x)
                Next
                Buffer_trans(4) = byte_check

                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Buffer_trans, 0, 5) ' trasmette i dati 
                If Not presenza_rs232(4, 2) Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True) : GoTo prec

                ' Progress to 10 percent after the parameters are acknowledged.
                Aggiorna_Barra(Barra, 0, 10, 100, 100)

                'transmette mappa


                For y = 0 To 249
                    ' Records left empty get node, length 69, command 50 and their index as
                    ' peripheral number, with a payload of all 255.
                    If MAPPA_trx(y, 0) = 255 Then
                        MAPPA_trx(y, 0) = Val(Nodo_selezionato) ' nodo 
                        MAPPA_trx(y, 1) = 69
                        MAPPA_trx(y, 2) = 50
                        MAPPA_trx(y, 3) = y
                    End If

                    byte_check = 0
                    ' Bytes 0 to 67 are copied and XORed; the checksum goes in byte 68 and all 69
                    ' bytes are sent.
                    For x = 0 To 68 - 1
                        byte_check = byte_check Xor MAPPA_trx(y, x)
                        Buffer_trans(x) = MAPPA_trx(y, x)
                    Next
                    Buffer_trans(68) = byte_check

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buffer_trans, 0, 69) ' trasmette i dati 
                    If Not presenza_rs232(3, 2) Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True) : GoTo prec

                    ' Progress runs from 10 to 100 percent in proportion to y out of 250 records.
                    Aggiorna_Barra(Barra, 10, 100, y, 250)
                Next

                ' trasmissione minidB 
                For y = 0 To 5
                    For x = 0 To 25
                        ' Rows 0 to 5 of the map table are reused as six 23-byte text frames: four
                        ' alarms, then two outputs.
                        MAPPA_trx(y, x) = 255  ' comando stop funzione
                    Next
                Next

                ' Text character y goes to byte y+5, so text starts at byte 6; dashes are skipped
                ' and leave 255.
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Allarme_1")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Allarme_1")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(0, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Allarme_2")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Allarme_2")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(1, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Allarme_3")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Allarme_3")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(2, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Allarme_4")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Allarme_4")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(3, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Out_1")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Out_1")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(4, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If
                If Not IsDBNull(PARAMETRO_NODO.Rows(0)("Out_2")) Then
                    Parametro_Nodo_descrizione = PARAMETRO_NODO.Rows(0)("Out_2")
                    For y = 1 To Len(Parametro_Nodo_descrizione)
                        If Asc(Mid(Parametro_Nodo_descrizione, y, 1)) <> 45 Then MAPPA_trx(5, y + 5) = Asc(Mid(Parametro_Nodo_descrizione, y, 1))
                    Next
                End If


                ' 0x280 = 640 is the first EEPROM address written.
                indirizzo_eeprom = &H280 'indirizzo e2prom 

                For y = 0 To 5
                    byte_check = 0
                    MAPPA_trx(y, 0) = Nodo_selezionato
                    MAPPA_trx(y, 1) = 23
                    MAPPA_trx(y, 2) = 130
                    ' 16 is the text length per frame, matching the address step below.
                    MAPPA_trx(y, 3) = 16
                    ' Address split into high and low bytes: 640 gives 2 and 128, and the sixth
                    ' frame at 720 gives 2 and 208.
                    MAPPA_trx(y, 4) = indirizzo_eeprom \ 256
                    MAPPA_trx(y, 5) = indirizzo_eeprom Mod 256

                    ' XOR of bytes 0 to 21 becomes checksum byte 22, overwriting the 255 set
                    ' earlier.
                    For x = 0 To 22 - 1
                        byte_check = byte_check Xor MAPPA_trx(y, x)
                    Next
                    MAPPA_trx(y, 22) = byte_check

                    For x = 0 To 22
                        Buffer_trans(x) = MAPPA_trx(y, x)
                    Next
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Buffer_trans, 0, 23) ' trasmette i dati 
                    If Not presenza_rs232(3, 2) Then MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True) : GoTo prec
                    ' Each frame covers the next 16 EEPROM bytes.
                    indirizzo_eeprom = indirizzo_eeprom + 16

                Next
                byte_check = 0
                Buffer_trans(0) = Nodo_selezionato
                Buffer_trans(1) = 5
                ' Closing command 170 repeats the node number in byte 3.
                Buffer_trans(2) = 170
                Buffer_trans(3) = Nodo_selezionato
                For x = 0 To 5 - 2
                    byte_check = byte_check Xor Buffer_trans(x)
                Next
                Buffer_trans(4) = byte_check
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Buffer_trans, 0, 5) ' trasmette i dati 
                If Not presenza_rs232(3, 2) Then MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True) : GoTo prec

                ' Success is reported only after every frame has passed its reply check.
                MessaggioComunicazione("Connessione riuscita! OK ", False, True)

                ' Controls are found by a name built from the node number.
                Controls("Etichetta_nodo" & Format(Nodo_selezionato)).Text = PARAMETRO_NODO.Rows(0)("Descrizione").ToString()
                ' The image is loaded from Resources under the current working directory, not the
                ' executable's folder.
                If PARAMETRO_NODO.Rows(0)("Tipo_Nodo") = "Utente" Then Controls("Pictur_nodo" & Format(Nodo_selezionato)).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/Nodo_grigio.jpg")
                If PARAMETRO_NODO.Rows(0)("Tipo_Nodo") = "Tecnico" Then Controls("Pictur_nodo" & Format(Nodo_selezionato)).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/Tecnico_grigio.jpg")
        End Select

' Common exit for success, cancel, abort and error paths.
prec:
        ' chiude porta
        If porta_rs232.IsOpen Then porta_rs232.Close()
        Barra.Visible = False

        Exit Sub
errore:
        MsgBox(Err.Description)
        ' Resume prec clears the error and runs the cleanup, so no error leaves the port open.
        Resume prec
    End Sub

End Class
