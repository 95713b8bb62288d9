' Reads an event history from a device over a serial port or a TCP stream, decodes each record
' into a table and shows the result in a grid; the file also holds two edit-button handlers for
' the same form. Archivio_storico_GSM asks for confirmation, then requests 250 fixed-size records
' one at a time and decodes the bytes found in Var_instring after each reply into the Storico
' table. Only after every record has arrived does it build Lista, adding names looked up through
' table adapters, and bind it to Lista_Storico_Gsm. A stop request through Stop_txrx, a failed
' reply and a runtime error all jump to one cleanup label that closes the serial port and restores
' the buttons. The user-edit handler locks the other commands while modifica_utente is set, and
' the export handler opens a centred panel only when modifica_database is True.
Imports System.Threading
Imports System.Data.OleDb

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    '########################################################################################################################
    Dim modifica_database As Boolean
    '########################################################################################################################
    '                          FUNZIONI COMUNICAZIONE
    '########################################################################################################################


    '########################################################################################################################
    '                          FUNZIONI GESTIONE
    '########################################################################################################################
    Sub Archivio_storico_GSM(ByVal COM As String)
        ' Any runtime error jumps to error_handler, which either closes the connections or shows
        ' the message and then resumes at the common cleanup, so the port is closed and the
        ' buttons are re-enabled after a failure too.
        On Error GoTo error_handler
        '###############################################################################################################################
        '                                          TRASFERIMENTO STORICO DA SCHEDA
        '###############################################################################################################################
        Dim comando(100) As Byte
        Dim Numero_ora As Integer
        Dim Indirizzo_eeprom As Integer
        Dim H As Byte, L As Byte
        Dim N As Integer
        Dim C As Byte
        Dim Dat As String
        Dim Ora As String
        Dim T As String
        Dim Rowk As DataRow
        Dim colk As DataColumn
        ' Storico holds the raw decoded records; Lista, cloned from it below with the same
        ' columns, receives the enriched copies that the grid shows.
        Dim Storico As New DataTable
        Dim Lista As New DataTable
        '##########################################################################
        '    DISSEGNO TABLE PER STORICO PRESO DA CENTRALE
        '##########################################################################

        colk = New DataColumn
        ' All fourteen columns are strings, so numbers such as input numbers and codes are stored
        ' as text and turned back into numbers with Val where a lookup needs one.
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Numero"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Data"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Ora"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "N_Ingresso"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Ingresso"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Valore"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Codice_Ingresso"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Codice_Uscita"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Uscita"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Tipo_Evento"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Tipo_Invio"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Telefono"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Intestazione"
        Storico.Columns.Add(colk)

        colk = New DataColumn
        colk.DataType = Type.GetType("System.String")
        colk.ColumnName = "Messaggio"
        Storico.Columns.Add(colk)
        '##########################################################################
        '                     DISSEGNO TABLE DISPLAY PROGRAMMAZIONE
        '##########################################################################
        Lista = Storico.Clone

        Dim Q As Integer
        Dim Messaggio As String
        Dim Style As Integer
        Messaggio = ""
        Q = 0
        ' Yes/No buttons with a question icon, and the second button (No) is the default, so
        ' pressing Enter cancels.
        Style = vbYesNo + vbQuestion + vbDefaultButton2        ' Definisce i pulsanti.
        Messaggio = "Attenzione i dati verranno sovrascritti! Vuoi continuare"
        ' Answering No leaves the Select without doing anything and falls through to finestorico,
        ' which still runs the usual cleanup.
        Q = MsgBox(Messaggio, Style, "Decidi")
        Select Case Q
            Case vbNo

            Case vbYes
                '########################################################################################################
                '                    RICEVI RECORD STORICO
                '########################################################################################################
                Barra_Archivio.Value = 0
                Barra_Archivio.Visible = True
                ' The exit button stays disabled and the stop button visible for the whole
                ' transfer; finestorico reverses both.
                Esci.Enabled = False
                ButtonStop_Archivio.Visible = True
                ButtonStop_Archivio.Location = New Point(1210, 16)
                If COM <> "TCP" Then
                    ' The port is opened only if it is closed; finestorico closes it on every exit
                    ' path when not using TCP.
                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                End If
                ' Exactly 250 records are requested, with one command and one reply per record.
                For Numero_ora = 0 To 249

                    ' Each record occupies 64 bytes of device memory starting at 32000: record 0
                    ' is at 32000 (H=125, L=0) and record 249 at 47936 (H=187, L=64).
                    Indirizzo_eeprom = 32000 + (Numero_ora * 64)

                    '                              LEGGI RECORD "Numero_ora"

                    comando(0) = 200
                    ' Six-byte command: three fixed bytes, then the address high byte first in
                    ' bytes 3 and 4, then a final 64 that equals the record stride.
                    comando(1) = 6
                    comando(2) = 1
                    ' Integer division and Mod split the address into high and low byte; both fit
                    ' in a Byte because the highest address, 47936, is below 65536.
                    H = CByte(Indirizzo_eeprom \ 256)
                    L = CByte(Indirizzo_eeprom Mod 256)
                    comando(3) = H
                    comando(4) = L
                    comando(5) = 64

                    If COM <> "TCP" Then
                        ' Leftover input is discarded before writing, so stray bytes are not read
                        ' as the reply to this request.
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(comando, 0, 6)
                        ' A false result from the reply wait aborts the whole transfer through
                        ' MancataComunicazione, and the rows read so far are not shown.
                        If presenza_rs232(66, 5) = False Then GoTo MancataComunicazione
                    Else
                        ' Over TCP the same six bytes go to NetStream, and the reply wait takes
                        ' 2000 as its second argument where the serial wait takes 5.
                        NetStream.Write(comando, 0, 6)
                        If leggi_socket_TCP(66, 2000) = False Then GoTo MancataComunicazione
                    End If
                    '                               LEGGI RECORD "Numero_ora"

                    Rowk = Storico.NewRow
                    Dat = ""

                    ' Text fields start as empty strings instead of DBNull; Ingresso and
                    ' Intestazione are left unset here and are filled only in Lista.
                    Rowk("Numero") = Numero_ora + 1
                    Rowk("N_Ingresso") = ""
                    Rowk("Tipo_Invio") = ""
                    Rowk("Valore") = ""
                    Rowk("Codice_Ingresso") = ""
                    Rowk("Uscita") = ""
                    Rowk("Codice_Uscita") = ""
                    Rowk("Tipo_Evento") = ""
                    Rowk("Telefono") = ""
                    Rowk("Messaggio") = ""
                    ' Byte 11 selects the event type. The handled values are single bits, and any
                    ' other value keeps the empty defaults but still gets a time and date.
                    Select Case Var_instring(11)
                        Case 1     ' SQUILLO
                            Rowk("Tipo_Evento") = "SQUILLO"
                            ' A byte 2 of 0 marks the caller as not enabled; any other value marks
                            ' the caller as enabled.
                            If Var_instring(2) = 0 Then
                                Rowk("Messaggio") = "Utente Non Abilitato"
                            Else
                                Rowk("Messaggio") = "Utenete Abilitato"
                            End If
                            Dat = ""
                            ' The phone number comes from bytes 18 to 33. Only characters from
                            ' 0x20 to 0x7A are kept, so padding and control bytes are dropped and
                            ' the result may be shorter than 16 characters.
                            For N = 0 To 15
                                If (Var_instring(N + 18) > &H1F And Var_instring(N + 18) < &H7B) And N < 56 Then
                                    Dat = Dat + Chr(Var_instring(N + 18))
                                End If
                            Next
                            Rowk("Telefono") = Dat
                        Case 2     ' PULSANTI - USCITE RELE
                            Rowk("Tipo_Evento") = "RELE"
                            ' Byte 2 values 0 and 1 are GSM outputs shown as 1 and 2. Larger
                            ' values are bus outputs numbered relative to byte 3: byte 2 = 10 and
                            ' byte 3 = 5 give output 6 and Valore 5.
                            If Var_instring(2) < 2 Then
                                Rowk("Tipo_Invio") = "GSM"
                                ' Format with an empty pattern gives the plain number as text.
                                Rowk("Codice_Uscita") = Format(Var_instring(2) + 1, "")
                            Else
                                Rowk("Tipo_Invio") = "BUS"
                                Rowk("Codice_Uscita") = Format(Var_instring(2) - Var_instring(3) + 1, "")
                                Rowk("Valore") = Format(Var_instring(3), "")
                            End If
                        Case 4    'SMS Ricevuto
                            ' A received SMS carries the sender number in bytes 18 to 33 and the
                            ' text in bytes 34 to 65.
                            Rowk("Tipo_Evento") = "SMS Ricevi"
                            Dat = ""
                            For N = 0 To 15
                                If (Var_instring(N + 18) > &H1F And Var_instring(N + 18) < &H7B) And N < 56 Then
                                    Dat = Dat + Chr(Var_instring(N + 18))
                                End If
                            Next
                            Rowk("Telefono") = Dat
                            Dat = ""
                            ' The text is read from bytes 34 to 65 with the same character filter,
                            ' and each line feed (10) becomes a dash so the text fits on one grid
                            ' line.
                            For N = 0 To 31
                                If (Var_instring(N + 34) > &H1F And Var_instring(N + 34) < &H7B) And N < 56 Then
                                    Dat = Dat + Chr(Var_instring(N + 34))
                                End If
                                If (Var_instring(N + 34) = 10) Then
                                    Dat = Dat + "-"
                                End If
                            Next
                            Rowk("Messaggio") = Dat


                        Case 8      'INGRESSO
                            Rowk("Tipo_Evento") = "INGRESSO"
                            ' A byte 2 of 255 means there is no input number, so N_Ingresso stays
                            ' empty; otherwise the number is shown one-based, so byte 0 becomes 1.
                            If Var_instring(2) <> 255 Then Rowk("N_Ingresso") = Format(Var_instring(2) + 1, "")

                            ' The high four bits of byte 3 become the labels S, F, U1 and U2, with
                            ' a dash for each clear bit, so the column keeps a fixed pattern of
                            ' positions.
                            T = " - "
                            If (Var_instring(3) And &H80) > 0 Then
                                T = "S "
                            Else
                                T = " - "
                            End If
                            If (Var_instring(3) And &H40) > 0 Then
                                T = T + " F "
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(3) And &H20) > 0 Then
                                T = T + " U1 "
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(3) And &H10) > 0 Then
                                T = T + " U2 "
                            Else
                                T = T + " - "
                            End If
                            Rowk("Tipo_Invio") = T

                            ' Bits 5 to 7 of byte 4 give a value from 0 to 7, scaled to tens of
                            ' seconds: for byte 4 = 0x65 the shift gives 3, so Valore is 30 sec.
                            C = Var_instring(4) >> 5
                            C = (C And 7) * 10

                            Rowk("Valore") = Format(C, "") & " sec"

                            ' The low four bits of byte 4 are the sectors S1 to S4. Continuing the
                            ' 0x65 example, bits 0 and 2 are set, which gives S1 and S3 with
                            ' dashes in place of S2 and S4.
                            T = " - "
                            If (Var_instring(4) And &H1) > 0 Then
                                T = "S1 "
                            Else
                                T = T
                            End If
                            If (Var_instring(4) And &H2) > 0 Then
                                T = T + " S2 "
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(4) And &H4) > 0 Then
                                T = T + " S3 "
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(4) And &H8) > 0 Then
                                T = T + " S4 "
                            Else
                                T = T + " - "
                            End If
                            Rowk("Codice_Ingresso") = T

                            ' Byte 5 values 0 to 5 map to a state label; 6, 7 and any other value
                            ' leave Codice_Uscita empty.
                            Select Case Var_instring(5)
                                Case 0
                                    Rowk("Codice_Uscita") = "CHIUSO"
                                Case 1
                                    Rowk("Codice_Uscita") = "APERTO"
                                Case 2
                                    Rowk("Codice_Uscita") = "CHIUSO/B"
                                Case 3
                                    Rowk("Codice_Uscita") = "MANOM/NO"
                                Case 4
                                    Rowk("Codice_Uscita") = "MANOM/CC"
                                Case 5
                                    Rowk("Codice_Uscita") = "APERTO/B"
                                Case 6    'Stat_shenzen
                                Case 7  'in allarme

                            End Select

                        Case 16   ' 'FONIA INVIA NUMERO
                            ' Phone-sending events carry only a number, read from bytes 18 to 33
                            ' with the same filter.
                            Rowk("Tipo_Evento") = "FONIA Invia"
                            Dat = ""
                            For N = 0 To 15
                                If (Var_instring(N + 18) > &H1F And Var_instring(N + 18) < &H7B) And N < 56 Then
                                    Dat = Dat + Chr(Var_instring(N + 18))
                                End If
                            Next
                            Rowk("Telefono") = Dat
                            Dat = ""
                        Case 32      'INTERFACCIA - ID
                            Rowk("Tipo_Evento") = "BUS"
                            ' A byte 2 of 255 leaves the row blank apart from the event type.
                            ' Otherwise Valore holds byte 2 and the code is bytes 3 and 4 read as
                            ' a 16-bit number, so 1 and 44 give 300.
                            If Var_instring(2) <> 255 Then
                                Rowk("Valore") = Var_instring(2)
                                Rowk("Codice_Uscita") = Format(Var_instring(3) * 256 + Var_instring(4), "")
                            End If
                        Case 64     'INVIO SMS
                            Rowk("Tipo_Evento") = "SMS Invia"
                            ' A byte 2 of 0 records a failed send with no number or text;
                            ' otherwise the number and text are read as for a received SMS.
                            If Var_instring(2) = 0 Then
                                Rowk("Messaggio") = "INVIO SMS FALLITO"
                            Else
                                Dat = ""
                                For N = 0 To 15
                                    If (Var_instring(N + 18) > &H1F And Var_instring(N + 18) < &H7B) And N < 56 Then
                                        Dat = Dat + Chr(Var_instring(N + 18))
                                    End If
                                Next
                                Rowk("Telefono") = Dat
                                Dat = ""
                                For N = 0 To 31
                                    If (Var_instring(N + 34) > &H1F And Var_instring(N + 34) < &H7B) And N < 56 Then
                                        Dat = Dat + Chr(Var_instring(N + 34))
                                    End If
                                    If (Var_instring(N + 34) = 10) Then
                                        Dat = Dat + "-"
                                    End If
                                Next
                                Rowk("Messaggio") = Dat
                            End If

                        Case 128     '' gestione settori

                            Rowk("Tipo_Evento") = "SETTORI"

                            T = " - "
                            ' Starts as DISINSERITI and switches to INSERITI as soon as any of the
                            ' low four bits of byte 2 is set; the same bits build the S1 to S4
                            ' pattern as for inputs.
                            Rowk("Tipo_Invio") = "DISINSERITI"
                            If (Var_instring(2) And &H1) > 0 Then
                                T = "S1 "
                                Rowk("Tipo_Invio") = "INSERITI"
                            Else
                                T = T
                            End If
                            If (Var_instring(2) And &H2) > 0 Then
                                T = T + " S2 "
                                Rowk("Tipo_Invio") = "INSERITI"
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(2) And &H4) > 0 Then
                                T = T + " S3 "
                                Rowk("Tipo_Invio") = "INSERITI"
                            Else
                                T = T + " - "
                            End If
                            If (Var_instring(2) And &H8) > 0 Then
                                T = T + " S4 "
                                Rowk("Tipo_Invio") = "INSERITI"
                            Else
                                T = T + " - "
                            End If
                            Rowk("Codice_Ingresso") = T

                    End Select

                    '############################################################################################
                    If Var_instring(12) > 61 Or Var_instring(13) > 61 Or Var_instring(14) > 23 Then
                        Rowk("Ora") = ""
                    Else
                        ' Each part is zero-padded to two digits, so hour 9, minute 5 and second 7
                        ' give 09:05:07.
                        Ora = ""
                        If Var_instring(14) < 10 Then
                            Ora = "0" & Var_instring(14).ToString & ":"
                        Else
                            Ora = Var_instring(14).ToString & ":"
                        End If

                        If Var_instring(13) < 10 Then
                            Ora = Ora & "0" & Var_instring(13).ToString & ":"
                        Else
                            Ora = Ora & Var_instring(13).ToString & ":"
                        End If

                        If Var_instring(12) < 10 Then
                            Ora = Ora & "0" & Var_instring(12).ToString
                        Else
                            Ora = Ora & Var_instring(12).ToString
                        End If
                        Rowk("Ora") = Ora
                    End If
                    '############################################################################################
                    If Var_instring(15) > 31 Or Var_instring(16) > 12 Or Var_instring(17) > 99 Then
                        Rowk("Data") = ""
                    Else
                        Dat = ""
                        If Var_instring(15) < 10 Then
                            Dat = "0" & Var_instring(15).ToString & "/"
                        Else
                            Dat = Var_instring(15).ToString & "/"
                        End If

                        If Var_instring(16) < 10 Then
                            Dat = Dat & "0" & Var_instring(16).ToString & "/"
                        Else
                            Dat = Dat & Var_instring(16).ToString & "/"
                        End If

                        ' The year is prefixed with 200 when below 10 and with 20 otherwise, so
                        ' every accepted year byte from 0 to 99 reads as four digits.
                        If Var_instring(17) < 10 Then
                            Dat = Dat & "200" & Var_instring(17).ToString
                        Else
                            Dat = Dat & "20" & Var_instring(17).ToString
                        End If
                        Rowk("Data") = Dat
                    End If
                    '############################################################################################
                    Storico.Rows.Add(Rowk)

                    ' The reading phase passes the 0 to 90 band of the bar; the enrichment loop
                    ' below passes 90 to 100.
                    Aggiorna_Barra(Barra_Archivio, 0, 90, Numero_ora, 249)

                    ' The stop flag is checked only after a record is stored, so a stop ends the
                    ' transfer at the next record boundary. The jump skips building Lista and
                    ' binding, so the grid keeps its previous content.
                    If Stop_txrx = True Then GoTo finestorico

                Next Numero_ora

                ' Reached only after all 250 records were read. Each Storico row is copied to
                ' Lista, with names and labels looked up through the table adapters.
                For Numero_ora = 0 To Storico.Rows.Count - 1
                    Rowk = Lista.NewRow
                    Rowk("Numero") = Numero_ora + 1
                    Rowk("N_Ingresso") = Storico.Rows(Numero_ora).Item("N_Ingresso")
                    ' Val of an empty N_Ingresso is 0, so rows without an input number still call
                    ' the lookup, with 0.
                    Rowk("Ingresso") = Sicurezza_IngressiTableAdapter.Restituisce_ingresso_num(Val(Storico.Rows(Numero_ora).Item("N_Ingresso")))
                    Rowk("Codice_Ingresso") = Storico.Rows(Numero_ora).Item("Codice_Ingresso")
                    Rowk("Codice_Uscita") = Storico.Rows(Numero_ora).Item("Codice_Uscita")
                    Rowk("Valore") = Storico.Rows(Numero_ora).Item("Valore")
                    Rowk("Tipo_Evento") = Storico.Rows(Numero_ora).Item("Tipo_Evento")
                    Rowk("Tipo_Invio") = Storico.Rows(Numero_ora).Item("Tipo_Invio")
                    If IsDBNull(Storico.Rows(Numero_ora).Item("Tipo_Invio")) = False Then
                        ' For relay events the output name is looked up by the numeric code, and
                        ' relays sent over the bus also get the ID prefix on Valore.
                        If Storico.Rows(Numero_ora).Item("Tipo_Evento") = "RELE" Then
                            Rowk("Uscita") = Gsm_UsciteTableAdapter.Restituisce_nome_uscita(Val(Storico.Rows(Numero_ora).Item("Codice_Uscita")))
                            If Storico.Rows(Numero_ora).Item("Tipo_Invio") = "BUS" Then
                                Rowk("Valore") = "ID - " + Storico.Rows(Numero_ora).Item("Valore")
                            End If
                        End If
                        ' Bus events get ID and UT prefixes. The holder name is looked up by the
                        ' code twice, once to test for Nothing and once to store it.
                        If Storico.Rows(Numero_ora).Item("Tipo_Evento") = "BUS" Then
                            Rowk("Valore") = "ID - " + Storico.Rows(Numero_ora).Item("Valore")
                            Rowk("Codice_Uscita") = "UT - " + Storico.Rows(Numero_ora).Item("Codice_Uscita")
                            If IsNothing(PersonaleTableAdapter.Restituisce_intestazione_GSM(Storico.Rows(Numero_ora).Item("Codice_Uscita"))) = False Then
                                Rowk("Intestazione") = PersonaleTableAdapter.Restituisce_intestazione_GSM(Storico.Rows(Numero_ora).Item("Codice_Uscita"))
                            End If
                            ' A raw Valore of 5, 7, 9 or 11 selects entry 0 to 3 of Tastiere_TIPO.
                            ' A type of 15 labels the event Tastiera and 12 labels it Lettore Tag;
                            ' other types keep the copied Tipo_Invio.
                            Select Case Val(Storico.Rows(Numero_ora).Item("Valore"))
                                Case 5
                                    If Tastiere_TIPO(0) = 15 Then Rowk("Tipo_Invio") = "Tastiera"
                                    If Tastiere_TIPO(0) = 12 Then Rowk("Tipo_Invio") = "Lettore Tag"
                                Case 7
                                    If Tastiere_TIPO(1) = 15 Then Rowk("Tipo_Invio") = "Tastiera"
                                    If Tastiere_TIPO(1) = 12 Then Rowk("Tipo_Invio") = "Lettore Tag"
                                Case 9
                                    If Tastiere_TIPO(2) = 15 Then Rowk("Tipo_Invio") = "Tastiera"
                                    If Tastiere_TIPO(2) = 12 Then Rowk("Tipo_Invio") = "Lettore Tag"
                                Case 11
                                    If Tastiere_TIPO(3) = 15 Then Rowk("Tipo_Invio") = "Tastiera"
                                    If Tastiere_TIPO(3) = 12 Then Rowk("Tipo_Invio") = "Lettore Tag"
                            End Select
                        End If
                    End If


                    '############################################################################################

                    Rowk("Ora") = Storico.Rows(Numero_ora).Item("Ora")

                    '############################################################################################

                    Rowk("Data") = Storico.Rows(Numero_ora).Item("Data")
                    Rowk("Telefono") = Storico.Rows(Numero_ora).Item("Telefono")
                    ' A non-empty phone number replaces Intestazione with the holder found by that
                    ' number, when the lookup returns something.
                    If IsDBNull(Storico.Rows(Numero_ora).Item("Telefono")) = False Then
                        If Storico.Rows(Numero_ora).Item("Telefono") <> "" Then
                            If IsNothing(PersonaleTableAdapter.Restituisce_intestazione_N_GSM(Storico.Rows(Numero_ora).Item("Telefono"))) = False Then
                                Rowk("Intestazione") = PersonaleTableAdapter.Restituisce_intestazione_N_GSM(Storico.Rows(Numero_ora).Item("Telefono"))
                            End If
                        End If
                    End If

                    Rowk("Messaggio") = Storico.Rows(Numero_ora).Item("Messaggio")
                    Lista.Rows.Add(Rowk)

                    ' The second phase fills the 90 to 100 band and uses 249 as the last index,
                    ' which matches the 250 rows present here.
                    Aggiorna_Barra(Barra_Archivio, 90, 100, Numero_ora, 249)

                Next Numero_ora


                ' Binding Lista creates the grid columns, so the column settings below must come
                ' after this line.
                Lista_Storico_Gsm.DataSource = Lista

                ' Sorting is disabled on every column so the rows stay in record order, matching
                ' the Pos column.
                For Numero_ora = 0 To Lista_Storico_Gsm.Columns.Count - 1
                    Lista_Storico_Gsm.Columns(Numero_ora).SortMode = DataGridViewColumnSortMode.NotSortable
                Next

                ' Display order is set by column name, independent of the order in which the
                ' columns were added to the table.
                Lista_Storico_Gsm.Columns("Numero").DisplayIndex = 0
                Lista_Storico_Gsm.Columns("Data").DisplayIndex = 1
                Lista_Storico_Gsm.Columns("Ora").DisplayIndex = 2
                Lista_Storico_Gsm.Columns("N_Ingresso").DisplayIndex = 3
                Lista_Storico_Gsm.Columns("Ingresso").DisplayIndex = 4
                Lista_Storico_Gsm.Columns("Codice_Ingresso").DisplayIndex = 5
                Lista_Storico_Gsm.Columns("Valore").DisplayIndex = 6
                Lista_Storico_Gsm.Columns("Codice_Uscita").DisplayIndex = 7
                Lista_Storico_Gsm.Columns("Uscita").DisplayIndex = 8
                Lista_Storico_Gsm.Columns("Tipo_Evento").DisplayIndex = 9
                Lista_Storico_Gsm.Columns("Tipo_Invio").DisplayIndex = 10
                Lista_Storico_Gsm.Columns("Telefono").DisplayIndex = 11
                Lista_Storico_Gsm.Columns("Intestazione").DisplayIndex = 12
                Lista_Storico_Gsm.Columns("Messaggio").DisplayIndex = 13

                ' Only columns whose names differ from the wanted caption get a new header; the
                ' others show the column name.
                Lista_Storico_Gsm.Columns("Numero").HeaderText = "Pos"
                Lista_Storico_Gsm.Columns("N_Ingresso").HeaderText = "N"
                Lista_Storico_Gsm.Columns("Ingresso").HeaderText = "Descrizione"
                Lista_Storico_Gsm.Columns("Codice_Ingresso").HeaderText = "Settori"
                Lista_Storico_Gsm.Columns("Codice_Uscita").HeaderText = "Cod"
                Lista_Storico_Gsm.Columns("Tipo_Evento").HeaderText = "Azione"
                Lista_Storico_Gsm.Columns("Tipo_Invio").HeaderText = "Evento"

                Lista_Storico_Gsm.Columns("Data").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Ora").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Telefono").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("N_Ingresso").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Codice_Ingresso").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Codice_Uscita").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Tipo_Evento").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Lista_Storico_Gsm.Columns("Tipo_Invio").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                Lista_Storico_Gsm.Columns("Ora").DefaultCellStyle.Format = "HH:mm"
                ' Time cells get a beige background and a bold font built from the grid's default
                ' font family and size.
                Lista_Storico_Gsm.Columns("Ora").DefaultCellStyle.BackColor = Color.Beige
                Lista_Storico_Gsm.Columns("Ora").DefaultCellStyle.ForeColor = Color.Black
                Lista_Storico_Gsm.Columns("Ora").DefaultCellStyle.Font = New Font(Lista_Storico_Gsm.DefaultCellStyle.Font.FontFamily, Lista_Storico_Gsm.DefaultCellStyle.Font.Size, FontStyle.Bold)

                ' Fixed widths, with the widest space given to the message text.
                Lista_Storico_Gsm.Columns("Numero").Width = 45
                Lista_Storico_Gsm.Columns("Data").Width = 90
                Lista_Storico_Gsm.Columns("Ora").Width = 90
                Lista_Storico_Gsm.Columns("N_Ingresso").Width = 40
                Lista_Storico_Gsm.Columns("Ingresso").Width = 80
                Lista_Storico_Gsm.Columns("Codice_Ingresso").Width = 90
                Lista_Storico_Gsm.Columns("Valore").Width = 70
                Lista_Storico_Gsm.Columns("Codice_Uscita").Width = 70
                Lista_Storico_Gsm.Columns("Uscita").Width = 90
                Lista_Storico_Gsm.Columns("Tipo_Evento").Width = 90
                Lista_Storico_Gsm.Columns("Tipo_Invio").Width = 95
                Lista_Storico_Gsm.Columns("Telefono").Width = 100
                Lista_Storico_Gsm.Columns("Intestazione").Width = 100
                Lista_Storico_Gsm.Columns("Messaggio").Width = 300

        End Select

' Common exit, reached on No, on normal completion, on stop, on a communication failure and after
' errors. It closes the serial port, restores the controls and clears Stop_txrx so the next
' transfer starts fresh.
finestorico:
        If COM <> "TCP" Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
        End If
        Barra_Archivio.Visible = False
        Esci.Enabled = True
        ' The stop message appears only when Stop_txrx is still set on arrival here.
        If Stop_txrx = True Then
            MessaggioComunicazione("Fine Connessione!!! Riprovare", True, True, 2000)
        End If
        Stop_txrx = False
        ButtonStop_Archivio.Visible = False
        Exit Sub

' Reached when a reply wait reports failure; it shows the message and then runs the usual cleanup.
MancataComunicazione:        '  "TIMEOUT Ricezione Seriale esterna...."
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 2000)
        GoTo finestorico

error_handler:
        ' Error numbers 5 and 57 close the connections through Chiudi_Connessioni with no message
        ' box; any other error shows its description.
        If Err.Number = 5 Or Err.Number = 57 Then  '' se torno un 5 errore di comunicazione con box su RS 485
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        ' Resume clears the error state and continues at the cleanup, so the port and the controls
        ' are restored after an error as well.
        Resume finestorico

    End Sub



    '########################################################################################################################
    '                          FUNZIONI EDIT
    '########################################################################################################################

    Private Sub Button_utenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_modifica_utenti.Click
        ' Edit mode starts only when the users grid has rows; otherwise the click does nothing.
        If Data_Utenti.RowCount > 0 Then
            ' The grid becomes editable while the other user commands, the profiles group and the
            ' command panel are disabled, so no other operation can run during the edit.
            Data_Utenti.ReadOnly = False
            Tasto_nuovo.Enabled = False
            Tasto_elimina.Enabled = False
            Tasto_modifica_accessi.Enabled = False
            Button_modifica_utenti.Enabled = False
            Button_Utenti_rx.Enabled = False
            Button_invio_utenti_sel.Enabled = False
            Button_invio_utenti_tutti.Enabled = False
            Button_converti_oldfile.Enabled = False
            GroupBox_profili_database.Enabled = False
            Panel_Comandi.Enabled = False

            ' modifica_utente marks edit mode; the save button and the schedule controls are
            ' shown, and the binding source moves to the first row.
            modifica_utente = True
            Tasto_salva.Visible = True
            Button_orario.Visible = True
            Orario_accessi.Visible = True
            Utenti.Position = 0
        End If
    End Sub
    Private Sub Button_Esporta_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Esporta_file.Click
        ' Export is offered only when modifica_database is True; otherwise only a message is
        ' shown.
        If modifica_database = True Then
            ' Centres the panel in the form: a 1000-wide form and a 400-wide panel give x = 300.
            Panel_Progetto.Location = New Point(((Me.Width - Panel_Progetto.Width) / 2), ((Me.Height - Panel_Progetto.Height) / 2))
            Panel_Progetto.Visible = True
        Else
            MessaggioComunicazione("Nessun Dato Modificato !!!!!", True, True, 2000)
        End If
    End Sub

    '########################################################################################################################

End Class
