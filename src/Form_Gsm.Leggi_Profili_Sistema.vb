' Reads the connected device's configuration block by block, over a serial port or a TCP stream,
' and writes it into the form's typed dataset and the database. Each read sends a six-byte request
' naming a start address, waits for the reply, then decodes fixed byte offsets of Var_instring
' into DataRows. Users are staged in a local table and replace the Personale table only after
' every user block has arrived. The full read then goes on to time profiles, setup, inputs,
' sectors, outputs, GSM actions and provider strings, saving each group of tables through its
' TableAdapter. Every exit passes through one cleanup label that closes the serial port and
' restores the progress controls.
Imports System.ComponentModel
Imports System.IO.Ports
Imports System.Threading
Imports CaricamentoCombo = MTGCComboBox.CaricamentoCombo

Partial Public Class Form_Gsm
    Inherits Form

    ''' <summary>
    ''' COM chooses the transport: "TCP" writes to NetStream and waits with leggi_socket_TCP, while
    ''' any other value uses porta_rs232 and presenza_rs232. TipoSave "UTENTI-ALL" reads only the
    ''' users and shows progress on Barra. "ALL" reads the users and every other area, with progress
    ''' on Barra_Azzera. Any other value reads nothing from the device but still rebinds the user
    ''' grid and the search boxes. Any runtime error in the method jumps to the errore label through
    ''' On Error.
    ''' </summary>
    Private Sub Leggi_Profili_Sistema(ByVal COM As String, ByVal TipoSave As String)
        On Error GoTo errore
        ' Staging table for the user records decoded from the device. It is filled completely
        ' before Personale is touched. Its ID_Personale and Interno_Gsm columns both hold the
        ' record's position on the device.
        Dim ID_Utenti As New DataTable
        Dim high_byte, low_byte As Byte
        Dim Indirizzo As Integer
        Dim i, j As Integer
        Dim Num_tel_int As Integer
        Dim Orario As Integer
        Dim Num_tel As String
        Dim temp_byte As Byte
        ' Request buffer. Only its first six bytes are sent: 200, 6 and 1, then the address high
        ' and low bytes, then 64, the size of the block that the parsing reads afterwards from
        ' offsets 2 to 65.
        Dim ricezione(100) As Byte
        Dim Msgdialog As String
        Dim dialres As Integer
        Dim Dialogres As Integer
        Dim password As Long
        Dim Timer As Integer
        ' Separate copy of the provider table, used only by the Find near the end of the full
        ' read. The row position it returns is applied to DatiDataSet.Gsm_Gestori, so both tables
        ' must list the providers in the same order.
        Dim tabella_gestori_bind As New BindingSource
        Dim z As Integer
        Dim wre As Boolean
        Dim SICUREZZA As String

        Dim colonna As DataColumn
        Dim riga As DataRow
        Dim riga2 As DataRow
        Dim conta_telefoni As Integer

        Dim conta_gsm As Integer
        Dim COLONNA_Ute() As TextBox = New TextBox(7) {}


        ' Text boxes for device positions 1 to 8. After a users-only read, each one shows the
        ' heading of the user whose Interno_Gsm equals its index plus one.
        COLONNA_Ute = New TextBox() {TextUt1, TextUt2, TextUt3, TextUt4, TextUt5, TextUt6, TextUt7, TextUt8}

        ' The column types mirror the Personale fields copied later. Orario_Accessi holds the
        ' device's schedule index 0 to 4, not a database ID, and it is translated when the rows
        ' are copied.
        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.Int32")
            .ColumnName = "ID_Personale"

        End With
        ID_Utenti.Columns.Add(colonna)
        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.String")
            .ColumnName = "Intestazione"

        End With
        ID_Utenti.Columns.Add(colonna)
        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.String")
            .ColumnName = "Telefono"

        End With
        ID_Utenti.Columns.Add(colonna)
        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.Boolean")
            .ColumnName = "Amministratore"

        End With
        ID_Utenti.Columns.Add(colonna)
        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.Int32")
            .ColumnName = "Orario_Accessi"

        End With
        ID_Utenti.Columns.Add(colonna)

        colonna = New DataColumn
        With colonna
            .DataType = Type.GetType("System.String")
            .ColumnName = "Interno_Gsm"

        End With
        ID_Utenti.Columns.Add(colonna)


        conta_gsm = 0
        ' When local data has changed since the last read, the user chooses first. Yes saves: it
        ' exports when the current file name contains ".txt", otherwise it calls
        ' Salva_Progetto_elabora, and a False return aborts. No reads without saving, and Cancel
        ' aborts. Style 291 is Yes/No/Cancel with a question icon and the second button as
        ' default; the replies 6 and 2 are Yes and Cancel.
        If modifica_database = True Then
            dialres = 291
            Msgdialog = "Vuoi Salvare prima sovrascrivere la nuova configurazione?"
            Dialogres = MsgBox(Msgdialog, dialres, "Decidi")
            If Dialogres = 6 Then
                If InStr(nome_file_in_uso, ".txt") Then
                    Esporta_File(nome_file_in_uso)
                Else
                    If Salva_Progetto_elabora() = False Then
                        GoTo LBL_Esci
                    End If
                End If
            End If
            If Dialogres = 2 Then
                'Esci
                GoTo LBL_Esci
            End If
            ' After that dialog the read starts straight away, skipping the second confirmation
            ' below.
            GoTo LBL_Leggi
        End If
        ' Style 292 is Yes/No with a question icon and No as the default button; the reply 7 means
        ' No.
        dialres = 292
        Msgdialog = "Vuoi Leggere i dati !! Vuoi continuare?"
        Dialogres = MsgBox(Msgdialog, dialres, "Decidi")
        If Dialogres = 7 Then
            'esci
            GoTo LBL_Esci
        End If

' The provider table is loaded here because the last phase of a full read searches it for the
' number stored on the device.
LBL_Leggi:
        tabella_gestori_bind.DataSource = Gsm_GestoriTableAdapter.GetData

        rx_terminale = False
        ' tabella_orario_accessi is loaded before the profile phase rewrites Orario_Accessi. The
        ' user copy and the sector phase both map device schedule indexes through this snapshot,
        ' by row position.
        tabella_orario_accessi = Orario_AccessiTableAdapter.GetData

        ' Esci stays disabled for the whole read and is enabled again only at LBL_ESCI, which
        ' every exit path reaches.
        Esci.Enabled = False
        ' The serial port is opened here and closed at LBL_ESCI. For TCP the method neither opens
        ' nor closes NetStream, so it must already be connected.
        If COM <> "TCP" Then
            If porta_rs232.IsOpen = False Then
                porta_rs232.Open()
            End If
        End If
        If TipoSave = "UTENTI-ALL" Or TipoSave = "ALL" Then


            '-------------Rubrica-----------------------------

            If TipoSave = "UTENTI-ALL" Then
                ChangeProgBarColor(Barra, ProgressBarColor.Green)
                Contatori_utenti.Visible = True
                Label_utenti.Visible = True
                Contatori_utenti.ForeColor = Color.Green
                Label_utenti.ForeColor = Color.Green
                Contatori_utenti.Text = ""
                Barra.Value = 0
                Barra.Visible = True
            End If
            If TipoSave = "ALL" Then
                ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Green)
                Barra_Azzera.Value = 0
                Barra_Azzera.Visible = True
                Button_Stop_Sistema.Visible = True
            End If
            ' Each pass reads one 64-byte block that holds two 32-byte user records, so UtentiMAX
            ' users take UtentiMAX/2 blocks. Block i starts at address i*64; for i = 5 that is
            ' 320, sent as high byte 1 and low byte 64. high_byte is a Byte, so (i*64)\256 must
            ' stay at or below 255. A larger value raises an overflow, which goes to the errore
            ' handler.
            For i = 0 To (UtentiMAX / 2) - 1
                ricezione(0) = 200
                ricezione(1) = 6
                ricezione(2) = 1 'Accensione
                high_byte = (i * 64) \ 256
                low_byte = (i * 64) Mod 256
                ricezione(3) = high_byte
                ricezione(4) = low_byte
                ricezione(5) = 64
                ' DiscardInBuffer drops leftover bytes, so the wait that follows sees only the
                ' reply to this request. A False return from either wait function ends the whole
                ' read at LBL_NO_COM.
                If COM <> "TCP" Then
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(ricezione, 0, 6)
                    wre = presenza_rs232(66, 2)
                    If wre = False Then GoTo LBL_NO_COM
                Else
                    NetStream.Write(ricezione, 0, 6)
                    wre = leggi_socket_TCP(66, 2000)
                    If wre = False Then GoTo LBL_NO_COM
                End If
                ' conta_telefoni grows by j inside this loop and by one after it. The record in
                ' block i, slot j therefore gets the number 2*i + j: block 0 gives 0 and 1, and
                ' block 1 gives 2 and 3. The label shows that number plus one.
                For j = 0 To 1
                    conta_telefoni = conta_telefoni + j
                    Contatori_utenti.Text = Format(conta_telefoni + 1, "")
                    ' A schedule byte above 4 marks the slot as unused, and the record is skipped
                    ' without adding a row. Every accepted record therefore carries an index from
                    ' 0 to 4, and the schedule test further down keeps that range as well.
                    If Var_instring(31 + (j * 32)) > 4 Then
                        GoTo prossimo
                    End If
                    ' Num_tel_int counts the name bytes that are not printable, including the
                    ' filler 255. Here it is a counter, not a phone number.
                    Num_tel_int = 0
                    riga = ID_Utenti.NewRow
                    Num_tel = ""
                    riga("ID_Personale") = conta_telefoni
                    riga("Interno_Gsm") = conta_telefoni

                    ' Offsets inside the block are: name at 2 + j*32 (12 bytes), phone at 14 +
                    ' j*32 (16 bytes), admin flag at 30 + j*32, schedule index at 31 + j*32. For
                    ' the second record that is name 34..45, phone 46..61, flag 62, schedule 63.
                    ' Bytes outside 32..122, and the filler 255, are left out of the name.
                    For z = 0 To 11
                        If Var_instring(2 + z + (j * 32)) = 255 Then
                            Num_tel_int += 1
                        Else
                            If (Var_instring(2 + z + (j * 32)) > 31) And (Var_instring(2 + z + (j * 32)) < 123) Then
                                Num_tel = Num_tel + Chr(Var_instring(2 + z + (j * 32)))
                            Else
                                Num_tel_int += 1
                            End If
                        End If
                    Next
                    ' If all twelve name bytes are unusable, no name was stored. Record 0 then
                    ' becomes "Installatore", and any other record becomes "I/Gsm - " plus its
                    ' number, for example "I/Gsm - 7". If even one byte is printable, the name
                    ' keeps only the printable bytes.
                    If Num_tel_int = 12 Then
                        If conta_telefoni = 0 Then
                            riga("Intestazione") = "Installatore"
                        Else
                            riga("Intestazione") = "I/Gsm - " & Format(conta_telefoni, "")
                        End If

                    Else
                        riga("Intestazione") = Num_tel
                    End If
                    Num_tel = ""
                    Orario = 0
                    ' Phone digits are the bytes 48 to 58, which covers the digits and the colon.
                    ' Orario counts every other byte, including the filler 255. If all sixteen
                    ' bytes are rejected, the number is empty: every record except 0 then gets the
                    ' text "Telefono", while record 0 keeps an empty string.
                    For z = 0 To 15
                        If Var_instring(14 + z + (j * 32)) = 255 Then
                            Orario += 1
                        Else
                            If (Var_instring(14 + z + (j * 32)) >= 48) And (Var_instring(14 + z + (j * 32)) <= 58) Then
                                Num_tel = Num_tel + Chr(Var_instring(14 + z + (j * 32)))
                            Else
                                Orario += 1
                            End If
                        End If
                    Next
                    If Orario = 16 And conta_telefoni > 0 Then
                        riga("Telefono") = "Telefono"
                    Else
                        riga("Telefono") = Num_tel
                    End If


                    ' Only bit 0 of the flag byte is read, so a flag of 3 or 1 gives an
                    ' administrator and a flag of 2 does not.
                    If (Var_instring(30 + (j * 32)) And 1) = 1 Then riga("Amministratore") = True Else riga("Amministratore") = False
                    If Var_instring(31 + (j * 32)) < 5 Then riga("Orario_Accessi") = Var_instring(31 + (j * 32))
                    ' The prossimo label sits just before Next, so a skipped slot only advances
                    ' the loop and adds no row.
                    ID_Utenti.Rows.Add(riga)
prossimo:
                Next

                ' The progress spans follow one another across the phases. In the users-only mode,
                ' the users take 0–50 of Barra; in the full read they take 0–25 of Barra_Azzera.
                ' The copy into Personale then takes the next span.
                If TipoSave = "UTENTI-ALL" Then
                    Aggiorna_Barra(Barra, 0, 50, i, 499)
                Else
                    Aggiorna_Barra(Barra_Azzera, 0, 25, i, 499)
                End If


                ' Stop_txrx is checked once per block, and a stop jumps to cleanup without using
                ' ID_Utenti. VB labels ignore case, so LBL_ESCI and LBL_Esci name the same spot.
                If Stop_txrx = True Then GoTo LBL_ESCI
                ' Together with the j increments, this leaves conta_telefoni at 2*(i+1) when the
                ' next block starts.
                conta_telefoni += 1
            Next

            'cancello il programamento 
            'Son Boll--x evitare problemi di rimozione che ritarda l'aggiornamento faccio bastone e carota
            PersonaleTableAdapter.Elimina_utenti_Query()
            ' The whole Personale table is deleted only once every block has been read, so a stop
            ' or a timeout inside the loop above leaves the users as they were.
            Me.Validate()
            ' EndEdit commits pending grid edits before Update. Fill then reloads Personale, so
            ' the new rows are added to the table as it stands after the delete.
            Utenti_Gsm_BindingSource.EndEdit()
            PersonaleTableAdapter.Update(Me.DatiDataSet.Personale)
            PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)

            ' With no accepted record, Personale stays empty, tabella_utenti is not reloaded and
            ' the eight text boxes keep their old text.
            If ID_Utenti.Rows.Count = 0 Then
            Else
                For i = 0 To ID_Utenti.Rows.Count - 1
                    ' The staged ID_Personale is not copied, so the device position survives only
                    ' in Interno_Gsm. The input recipient phases later use it to find users
                    ' through Restituisce_ID_Personale_da_Int_GSM. A null staged column leaves the
                    ' new row's value untouched.
                    riga2 = DatiDataSet.Personale.NewRow
                    If IsDBNull(ID_Utenti.Rows(i)("Intestazione")) = False Then riga2("Intestazione") = ID_Utenti.Rows(i)("Intestazione")
                    If IsDBNull(ID_Utenti.Rows(i)("Telefono")) = False Then riga2("Telefono") = ID_Utenti.Rows(i)("Telefono")
                    If IsDBNull(ID_Utenti.Rows(i)("Amministratore")) = False Then riga2("Amministratore") = ID_Utenti.Rows(i)("Amministratore")
                    ' The schedule index selects a row of tabella_orario_accessi by position and
                    ' stores that row's ID_Orario_Accessi; for example, index 2 takes the ID of
                    ' the third row. The table must have at least five rows in that order,
                    ' otherwise the lookup fails into the errore handler.
                    If IsDBNull(ID_Utenti.Rows(i)("Orario_Accessi")) = False Then riga2("Orario_Accessi") = tabella_orario_accessi.Rows(ID_Utenti.Rows(i)("Orario_Accessi"))("ID_Orario_Accessi")
                    If IsDBNull(ID_Utenti.Rows(i)("Interno_Gsm")) = False Then riga2("Interno_Gsm") = ID_Utenti.Rows(i)("Interno_Gsm")

                    DatiDataSet.Personale.Rows.Add(riga2)
                    If TipoSave = "UTENTI-ALL" Then
                        Aggiorna_Barra(Barra, 50, 100, i, ID_Utenti.Rows.Count)
                    Else
                        Aggiorna_Barra(Barra_Azzera, 25, 50, i, ID_Utenti.Rows.Count)
                    End If

                Next
                Me.Validate()
                Utenti_Gsm_BindingSource.EndEdit()
                PersonaleTableAdapter.Update(Me.DatiDataSet.Personale)
                PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)
                ' tabella_utenti becomes the user list shown after the read. The full read also
                ' tests it for rows before the recipient phases.
                tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy

                If TipoSave = "UTENTI-ALL" Then
                    ' Each text box is cleared first, then set only when a user with that device
                    ' position exists. The query runs twice: once to test for Nothing and once to
                    ' get the value.
                    For i = 0 To 7
                        COLONNA_Ute(i).Text = ""
                        If Not IsNothing(PersonaleTableAdapter.Restituisce_intestazione_GSM(i + 1)) Then
                            COLONNA_Ute(i).Text = PersonaleTableAdapter.Restituisce_intestazione_GSM(i + 1)
                        End If
                    Next
                End If

            End If
        End If

        ' Temporary table for five profiles, each stored as eight rows: a heading row followed by
        ' Monday to Sunday. Row 1 + p*8 is Monday of profile p, so profile 2 has Monday at row 17
        ' and Sunday at row 23. The transfer into Orario_Accessi below depends on this layout.
        If TipoSave = "ALL" Then
            Tab_DBase_temporanee = New DataTable
            colonna = New DataColumn
            colonna.DataType = Type.GetType("System.String")
            colonna.ColumnName = "Numero_Profilo"
            Tab_DBase_temporanee.Columns.Add(colonna)
            colonna = New DataColumn
            colonna.DataType = Type.GetType("System.String")
            colonna.ColumnName = "Entrata1"
            Tab_DBase_temporanee.Columns.Add(colonna)
            colonna = New DataColumn
            colonna.DataType = Type.GetType("System.String")
            colonna.ColumnName = "Uscita1"
            Tab_DBase_temporanee.Columns.Add(colonna)
            colonna = New DataColumn
            colonna.DataType = Type.GetType("System.String")
            colonna.ColumnName = "Entrata2"
            Tab_DBase_temporanee.Columns.Add(colonna)
            colonna = New DataColumn
            colonna.DataType = Type.GetType("System.String")
            colonna.ColumnName = "Uscita2"
            Tab_DBase_temporanee.Columns.Add(colonna)


            ' Profile blocks start at &HFEC0 and step by 64. z = 0 sends high byte 254 and low
            ' byte 192, and z = 4 reaches &HFFC0, sent as high byte 255 and low byte 192.
            For z = 0 To 4
                Indirizzo = &HFEC0 + z * 64
                ricezione(0) = 200
                ricezione(1) = 6
                ricezione(2) = 1 'Accensione
                ricezione(5) = 64
                high_byte = Indirizzo \ 256
                low_byte = Indirizzo Mod 256
                ricezione(3) = high_byte
                ricezione(4) = low_byte
                If COM <> "TCP" Then
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(ricezione, 0, 6)
                    wre = presenza_rs232(66, 2)
                    If wre = False Then GoTo LBL_NO_COM
                Else
                    NetStream.Write(ricezione, 0, 6)
                    wre = leggi_socket_TCP(66, 2000)
                    If wre = False Then GoTo LBL_NO_COM
                End If
                riga2 = Tab_DBase_temporanee.NewRow
                ' Only profiles 0 to 3 hold times. The fifth block is still read, but its rows are
                ' labelled "Disabilitato" and filled with blank "  :  " placeholders.
                If z > 3 Then
                    riga2("Numero_Profilo") = "Disabilitato"
                Else
                    riga2("Numero_Profilo") = "Proflo ID " & Format(z + 1, "")
                End If
                Tab_DBase_temporanee.Rows.Add(riga2)
                For i = 0 To 6
                    riga2 = Tab_DBase_temporanee.NewRow
                    Select Case i
                        Case 0
                            riga2("Numero_Profilo") = "Lunedi"
                        Case 1
                            riga2("Numero_Profilo") = "Martedi"
                        Case 2
                            riga2("Numero_Profilo") = "Mercoledi"
                        Case 3
                            riga2("Numero_Profilo") = "Giovedi"
                        Case 4
                            riga2("Numero_Profilo") = "Venerdi"
                        Case 5
                            riga2("Numero_Profilo") = "Sabato"
                        Case 6
                            riga2("Numero_Profilo") = "Domenica"
                    End Select

                    ' Day i takes eight bytes starting at offset 2 + i*8: entry hour and minute,
                    ' exit hour and minute, second entry, then second exit. Monday spans offsets
                    ' 2–9 and Sunday 50–57. An hour over 23 or a minute over 59 gives "00:00";
                    ' bytes 8 and 30 give "08:30".
                    If z <= 3 Then
                        If (Var_instring(2 + (i * 8)) > 23 Or Var_instring(3 + (i * 8)) > 59) Then riga2("Entrata1") = "00:00" Else riga2("Entrata1") = Format(Var_instring(2 + (i * 8)), "00") & ":" & Format(Var_instring(3 + (i * 8)), "00") 'entrata 1h
                        If (Var_instring(4 + (i * 8)) > 23 Or Var_instring(5 + (i * 8)) > 59) Then riga2("Uscita1") = "00:00" Else riga2("Uscita1") = Format(Var_instring(4 + (i * 8)), "00") & ":" & Format(Var_instring(5 + (i * 8)), "00") 'uscita 1
                        If (Var_instring(6 + (i * 8)) > 23 Or Var_instring(7 + (i * 8)) > 59) Then riga2("Entrata2") = "00:00" Else riga2("Entrata2") = Format(Var_instring(6 + (i * 8)), "00") & ":" & Format(Var_instring(7 + (i * 8)), "00") 'entrata 2
                        If (Var_instring(8 + (i * 8)) > 23 Or Var_instring(9 + (i * 8)) > 59) Then riga2("Uscita2") = "00:00" Else riga2("Uscita2") = Format(Var_instring(8 + (i * 8)), "00") & ":" & Format(Var_instring(9 + (i * 8)), "00") 'uscita 2
                    Else
                        riga2("Entrata1") = "  :  " 'entrata 1h
                        riga2("Uscita1") = "  :  " 'uscita 1
                        riga2("Entrata2") = "  :  " 'entrata 2
                        riga2("Uscita2") = "  :  " 'uscita 2
                    End If
                    Tab_DBase_temporanee.Rows.Add(riga2)
                Next
                Aggiorna_Barra(Barra_Azzera, 50, 55, z, 5)
                If Stop_txrx = True Then GoTo LBL_ESCI
            Next

            'la tabella temporannea è carica 

            For i = 0 To 4
                ' Profiles 0 to 3 go into the first four Orario_Accessi rows, so the dataset table
                ' needs at least five rows. Every time string here has five characters, so the Len
                ' test always passes. Only the pause and second-entry fields treat "00:00" as no
                ' time and store DBNull; entry and final exit keep "00:00" as midnight.
                If i <= 3 Then
                    'salvo i dati nel Data_SET
                    DatiDataSet.Orario_Accessi.Rows(i)("Etichetta") = "Profilo " & Format(i + 1, "")
                    ' CType turns the "hh:mm" text into a Date whose time part is the profile
                    ' time. The same four conversions repeat below for each weekday, at rows 2 +
                    ' i*8 through 7 + i*8.
                    Num_tel = Tab_DBase_temporanee.Rows(1 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(1 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(1 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(1 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_uscita") = DBNull.Value
                    End If
                    '-----------------MARTEDI--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(2 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(2 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(2 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(2 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Martedi_uscita") = DBNull.Value
                    End If
                    '-----------------MERCOLEDI--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(3 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(3 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(3 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(3 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_uscita") = DBNull.Value
                    End If
                    '-----------------GIOVEDI--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(4 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(4 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(4 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(4 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_uscita") = DBNull.Value
                    End If
                    '-----------------VENERDI--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(5 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(5 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(5 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(5 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_uscita") = DBNull.Value
                    End If
                    '-----------------SABATO--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(6 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(6 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(6 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(6 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Sabato_uscita") = DBNull.Value
                    End If
                    '-----------------DOMENICA--------------------------

                    Num_tel = Tab_DBase_temporanee.Rows(7 + (i * 8))("Entrata1")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_entrata") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_entrata") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(7 + (i * 8))("Uscita1")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_pausa") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_pausa") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(7 + (i * 8))("Entrata2")
                    If Len(Num_tel) >= 4 And Num_tel <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_rientro") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_rientro") = DBNull.Value
                    End If
                    Num_tel = Tab_DBase_temporanee.Rows(7 + (i * 8))("Uscita2")
                    If Len(Num_tel) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_uscita") = CType(Num_tel, Date)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(i)("Domenica_uscita") = DBNull.Value
                    End If
                Else
                    ' The fifth row is always written as disabled with every time cleared,
                    ' whatever the device holds for that block.
                    DatiDataSet.Orario_Accessi.Rows(i)("Etichetta") = "Disabilitato "
                    DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Lunedi_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Martedi_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Martedi_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Martedi_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Martedi_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Mercoledi_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Giovedi_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Venerdi_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Sabato_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Sabato_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Sabato_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Sabato_uscita") = DBNull.Value

                    DatiDataSet.Orario_Accessi.Rows(i)("Domenica_entrata") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Domenica_pausa") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Domenica_rientro") = DBNull.Value
                    DatiDataSet.Orario_Accessi.Rows(i)("Domenica_uscita") = DBNull.Value

                End If
                ' A stop here leaves the Orario_Accessi edits unsaved, because the Update below is
                ' skipped.
                Aggiorna_Barra(Barra_Azzera, 55, 60, i, 5)
                If Stop_txrx = True Then GoTo LBL_ESCI
            Next

            Me.Validate()
            Orari_Accessi_BindingSource.EndEdit()
            Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)

            ' Fill reloads the saved profiles. Carica_lista_Profilo then receives the temporary
            ' table, including its heading and day rows.
            Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)

            ' aggiorno la tabella temporanea
            Carica_lista_Profilo(Tab_DBase_temporanee)
            'Leggo Setup partendo dai profili 
            Indirizzo = &HF9C0  ' Leggo da 63936  
            ' Setup block at &HF9C0: four three-byte passwords at offsets 2–13, and eight keyboard
            ' types at offsets 58–65.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            ' Each password is three bytes, high byte first: bytes 1, 226 and 64 give 65536 +
            ' 57856 + 64 = 123456. Zero or any value over 999999 stores DBNull instead, so a blank
            ' device slot clears the field.
            password = Var_instring(2) * 65536 + Var_instring(3) * 256 + Var_instring(4)
            If password > 0 And password <= 999999 Then
                DatiDataSet.Setup.Rows(0)("Password1") = password
            Else : DatiDataSet.Setup.Rows(0)("Password1") = DBNull.Value
            End If
            password = Var_instring(5) * 65536 + Var_instring(6) * 256 + Var_instring(7)
            If password > 0 And password <= 999999 Then
                DatiDataSet.Setup.Rows(0)("Password2") = password
            Else : DatiDataSet.Setup.Rows(0)("Password2") = DBNull.Value
            End If
            password = Var_instring(8) * 65536 + Var_instring(9) * 256 + Var_instring(10)
            If password > 0 And password <= 999999 Then
                DatiDataSet.Setup.Rows(0)("Password3") = password
            Else : DatiDataSet.Setup.Rows(0)("Password3") = DBNull.Value
            End If
            password = Var_instring(11) * 65536 + Var_instring(12) * 256 + Var_instring(13)
            If password > 0 And password <= 999999 Then
                DatiDataSet.Setup.Rows(0)("Password4") = password
            Else : DatiDataSet.Setup.Rows(0)("Password4") = DBNull.Value
            End If
            ' One keyboard type for each of eight positions. A value from 1 to 21 is kept;
            ' anything else, including the filler 255, is stored as 0.
            If Var_instring(58) >= 1 And Var_instring(58) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera1") = Var_instring(58)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera1") = 0
            End If
            If Var_instring(59) >= 1 And Var_instring(59) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera2") = Var_instring(59)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera2") = 0
            End If
            If Var_instring(60) >= 1 And Var_instring(60) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera3") = Var_instring(60)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera3") = 0
            End If
            If Var_instring(61) >= 1 And Var_instring(61) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera4") = Var_instring(61)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera4") = 0
            End If
            If Var_instring(62) >= 1 And Var_instring(62) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera5") = Var_instring(62)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera5") = 0
            End If
            If Var_instring(63) >= 1 And Var_instring(63) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera6") = Var_instring(63)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera6") = 0
            End If
            If Var_instring(64) >= 1 And Var_instring(64) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera7") = Var_instring(64)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera7") = 0
            End If
            If Var_instring(65) >= 1 And Var_instring(65) < 22 Then
                DatiDataSet.Setup.Rows(0)("TipoTastiera8") = Var_instring(65)
            Else
                DatiDataSet.Setup.Rows(0)("TipoTastiera8") = 0
            End If
            ' A stop here skips saving Setup, so the password and keyboard values stay only in the
            ' dataset.
            If Stop_txrx = True Then GoTo LBL_ESCI

            Me.Validate()
            SetUpBindingSource.EndEdit()
            SetupTableAdapter.Update(Me.DatiDataSet.Setup)
            SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

            'Leggo Ingressi
            Indirizzo = &HFA00 ' LEGGO DA 64000
            ' Eight input blocks start at &HFA00, one per input. The address grows by 64 each
            ' pass, so the last block is &HFBC0. Row i of Sicurezza_Ingressi and of Gsm_Ingressi
            ' receives block i, so both tables need eight rows.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            For i = 0 To 7
                high_byte = Indirizzo \ 256
                low_byte = Indirizzo Mod 256
                ricezione(3) = high_byte
                ricezione(4) = low_byte
                If COM <> "TCP" Then
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(ricezione, 0, 6)
                    wre = presenza_rs232(66, 2)
                    If wre = False Then GoTo LBL_NO_COM
                Else
                    NetStream.Write(ricezione, 0, 6)
                    wre = leggi_socket_TCP(66, 2000)
                    If wre = False Then GoTo LBL_NO_COM
                End If
                SICUREZZA = ""
                ' Offsets 2 to 31 hold the input name. Bytes outside 32 to 122 are dropped rather
                ' than ending the text, so a name padded with 255 just comes out shorter.
                For j = 0 To 29  'inseriico il nome
                    If ((Var_instring(j + 2) > 31) And (Var_instring(j + 2) < 123)) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2))
                Next j
                DatiDataSet.Sicurezza_Ingressi.Rows(i)("Descrizione") = SICUREZZA

                ' Byte 32 packs flags. Bits 0 and 1 enable the on and off messages, and bits 4 to
                ' 7 select Out2, Out1, voice and message sending. Each bit is tested with And, and
                ' a nonzero result counts as True.
                If (Var_instring(32) And 1) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Abilita_mex_on") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Abilita_mex_on") = False
                If (Var_instring(32) And 2) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Abilita_mex_off") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Abilita_mex_off") = False
                ' The input type lines run in order, and a later match overwrites an earlier one.
                ' Commutato is set when bit 0 or bit 1 is set; bit 2 then gives Bilanciato and bit
                ' 3 gives Analogico. If none of bits 0 to 3 is set, the previous type stays.
                If (Var_instring(32) And 3) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Ingresso_tipo") = "Commutato"
                If (Var_instring(32) And 4) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Ingresso_tipo") = "Bilanciato"
                If (Var_instring(32) And 8) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Ingresso_tipo") = "Analogico"
                If (Var_instring(32) And 16) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Out2") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Out2") = False
                If (Var_instring(32) And 32) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Out1") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Out1") = False
                If (Var_instring(32) And 64) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_fonia") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_fonia") = False
                If (Var_instring(32) And 128) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Mex") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Invio_Mex") = False
                ' Bits 5 to 7 of byte 33 hold the pre-alarm value 0 to 7, with 7 stored as 0. For
                ' byte 33 = 163 (binary 10100011): 163 And 224 = 160, and shifting right by 5
                ' gives 5. Bits 0 and 1 set Settore1 and Settore2, and bit 4 clear makes Escluso
                ' True.
                If ((Var_instring(33) And 224) >> 5) >= 7 Then
                    DatiDataSet.Gsm_Ingressi.Rows(i)("Preallarme") = 0
                Else
                    DatiDataSet.Gsm_Ingressi.Rows(i)("Preallarme") = ((Var_instring(33) And 224) >> 5)
                End If
                If (Var_instring(33) And 1) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Settore1") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Settore1") = False
                If (Var_instring(33) And 2) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Settore2") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Settore2") = False
                If (Var_instring(33) And 4) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Settore3") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Settore3") = False
                If (Var_instring(33) And 8) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Settore4") = True Else DatiDataSet.Gsm_Ingressi.Rows(i)("Settore4") = False
                'bitesclud
                If (Var_instring(33) And 16) Then DatiDataSet.Gsm_Ingressi.Rows(i)("Escluso") = False Else DatiDataSet.Gsm_Ingressi.Rows(i)("Escluso") = True
                SICUREZZA = ""
                ' Offsets 34–43 hold the ten-character on message, and offsets 44–53 the off
                ' message.
                For j = 0 To 9  'inseriico il Mex_ON GSM
                    If (Var_instring(j + 34) > 31) And (Var_instring(j + 34) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 34))
                Next j
                DatiDataSet.Gsm_Ingressi.Rows(i)("Mex_On") = SICUREZZA
                SICUREZZA = ""
                For j = 0 To 9  'inseriico il Mex_OFF
                    If (Var_instring(j + 44) > 31) And (Var_instring(j + 44) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 44))
                Next j
                DatiDataSet.Gsm_Ingressi.Rows(i)("Mex_Off") = SICUREZZA
                Indirizzo = Indirizzo + 64
                Aggiorna_Barra(Barra_Azzera, 60, 70, i, 8)
                If Stop_txrx = True Then GoTo LBL_ESCI
            Next
            ' The recipient lists store device user positions, which are translated into local IDs
            ' through Personale. They are therefore read only when at least one user exists
            ' locally.
            If tabella_utenti.Rows.Count > 0 Then
                ' Leggo gli utenti 64512
                Indirizzo = &HFC00
                ricezione(0) = 200
                ricezione(1) = 6
                ricezione(2) = 1 'Accensione
                ricezione(5) = 64
                ' Two blocks from &HFC00 cover eight inputs: block i holds inputs 4*i to 4*i + 3,
                ' sixteen bytes each, as eight two-byte entries with the high byte first. Entry
                ' bytes 0 and 5 give 5, so the Personale ID of the user with Interno_Gsm "5" goes
                ' into the matching Sms1..Sms8 column. Values of 1000 or more, such as 65535 from
                ' filler, are skipped. An unknown position leaves the column as it was.
                For i = 0 To 1
                    high_byte = Indirizzo \ 256
                    low_byte = Indirizzo Mod 256
                    ricezione(3) = high_byte
                    ricezione(4) = low_byte
                    If COM <> "TCP" Then
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(ricezione, 0, 6)
                        wre = presenza_rs232(66, 2)
                        If wre = False Then GoTo LBL_NO_COM
                    Else
                        NetStream.Write(ricezione, 0, 6)
                        wre = leggi_socket_TCP(66, 2000)
                        If wre = False Then GoTo LBL_NO_COM
                    End If

                    For j = 0 To 3
                        For z = 0 To 7
                            Timer = Var_instring(2 + z * 2 + (j * 16))
                            Timer = Timer * 256 + Var_instring(3 + z * 2 + (j * 16))
                            If Timer < 1000 Then
                                If Not IsNothing(PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(CType(Timer, String))) Then
                                    DatiDataSet.Gsm_Ingressi.Rows(j + (i * 4))("Sms" + CType(z + 1, String)) = PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(CType(Timer, String))

                                End If
                            End If
                        Next z
                    Next j
                    Indirizzo = Indirizzo + 64
                    Aggiorna_Barra(Barra_Azzera, 70, 80, i, 2 - 1)
                    If Stop_txrx = True Then GoTo LBL_ESCI
                Next i


                ' Same layout starting at &HFC80, filling the Tel1 to Tel8 columns of the same
                ' eight inputs.
                Indirizzo = &HFC80 ' 64640
                ricezione(0) = 200
                ricezione(1) = 6
                ricezione(2) = 1 'Accensione
                ricezione(5) = 64
                For i = 0 To 1
                    high_byte = Indirizzo \ 256
                    low_byte = Indirizzo Mod 256
                    ricezione(3) = high_byte
                    ricezione(4) = low_byte
                    If COM <> "TCP" Then
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(ricezione, 0, 6)
                        wre = presenza_rs232(66, 2)
                        If wre = False Then GoTo LBL_NO_COM
                    Else
                        NetStream.Write(ricezione, 0, 6)
                        wre = leggi_socket_TCP(66, 2000)
                        If wre = False Then GoTo LBL_NO_COM
                    End If

                    For j = 0 To 3
                        For z = 0 To 7
                            Timer = Var_instring(2 + z * 2 + (j * 16))
                            Timer = Timer * 256 + Var_instring(3 + z * 2 + (j * 16))
                            If Timer < 1000 Then
                                If Not IsNothing(PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(CType(Timer, String))) Then
                                    DatiDataSet.Gsm_Ingressi.Rows(j + (i * 4))("Tel" + CType(z + 1, String)) = PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(CType(Timer, String))
                                End If
                            End If
                        Next z

                    Next j
                    Indirizzo = Indirizzo + 64
                    Aggiorna_Barra(Barra_Azzera, 80, 90, i, 1)
                    If Stop_txrx = True Then GoTo LBL_ESCI
                Next
            End If

            ' Inputs are saved here even when no users exist, so the names and flags decoded above
            ' are kept.
            Me.Validate()
            Sicurezza_Ingressi_BindingSource.EndEdit()
            Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
            Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
            Gsm_Ingressi_BindingSource.EndEdit()
            Gsm_IngressiTableAdapter.Update(Me.DatiDataSet.Gsm_Ingressi)
            Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)

            'Leggo i Setting di Uscita
            Indirizzo = &HFD40 '64832
            ' Block &HFD40: bytes 2 and 3 go to the audio message fields of Setup. Four
            ' 12-character sector names sit at offsets 6–17, 18–29, 30–41 and 42–53, and bytes 54
            ' to 57 are the actions for the four passwords.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            DatiDataSet.Setup.Rows(0)("Gsm_durata_mex_audio") = Var_instring(2)
            DatiDataSet.Setup.Rows(0)("Gsm_cicli_chiamata_audio") = Var_instring(3)
            For i = 0 To 3
                SICUREZZA = ""
                For j = 0 To 11  'inseriico il Mex_ON GSM
                    If (Var_instring((j + 6) + (i * 12)) > 31) And (Var_instring((j + 6) + (i * 12)) < 123) Then SICUREZZA = SICUREZZA + Chr(Var_instring((j + 6) + (i * 12)))
                Next j
                DatiDataSet.Sicurezza_Settori.Rows(i)("Descrizione") = SICUREZZA
            Next i
            DatiDataSet.Setup.Rows(0)("Azione_CodPass1") = Var_instring(54)
            DatiDataSet.Setup.Rows(0)("Azione_CodPass2") = Var_instring(55)
            DatiDataSet.Setup.Rows(0)("Azione_CodPass3") = Var_instring(56)
            DatiDataSet.Setup.Rows(0)("Azione_CodPass4") = Var_instring(57)
            ' Bytes 62 and 63 pack one schedule index per sector, one in each nibble. Byte 62's
            ' high nibble is sector 4 and its low nibble sector 3; byte 63's high nibble is sector
            ' 2 and its low nibble sector 1. Byte 63 = &H21 gives sector 2 the ID at row 2 and
            ' sector 1 the ID at row 1. An index above 4 falls back to Max_ID_Orario_Accessi.
            ' temp_byte is a Byte, so the >= 0 test always holds.
            temp_byte = (Var_instring(62) >> 4)
            If temp_byte >= 0 And temp_byte <= 4 Then
                DatiDataSet.Sicurezza_Settori.Rows(3)("Profilo") = tabella_orario_accessi.Rows(temp_byte)("ID_Orario_Accessi")
            Else
                DatiDataSet.Sicurezza_Settori.Rows(3)("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi
            End If
            temp_byte = Var_instring(62) And &HF
            If temp_byte >= 0 And temp_byte <= 4 Then
                DatiDataSet.Sicurezza_Settori.Rows(2)("Profilo") = tabella_orario_accessi.Rows(temp_byte)("ID_Orario_Accessi")
            Else
                DatiDataSet.Sicurezza_Settori.Rows(2)("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi
            End If
            temp_byte = Var_instring(63) >> 4
            If temp_byte >= 0 And temp_byte <= 4 Then
                DatiDataSet.Sicurezza_Settori.Rows(1)("Profilo") = tabella_orario_accessi.Rows(temp_byte)("ID_Orario_Accessi")
            Else
                DatiDataSet.Sicurezza_Settori.Rows(1)("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi
            End If

            temp_byte = Var_instring(63) And &HF
            If temp_byte >= 0 And temp_byte <= 4 Then
                DatiDataSet.Sicurezza_Settori.Rows(0)("Profilo") = tabella_orario_accessi.Rows(temp_byte)("ID_Orario_Accessi")
            Else
                DatiDataSet.Sicurezza_Settori.Rows(0)("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi
            End If

            ' Byte 64 is the sector exit time. The low four bits of byte 65 tell which sectors are
            ' armed; they are copied into Settori_inseriti after all four entries are cleared.
            DatiDataSet.Setup.Rows(0)("Tempo_uscita_settori") = Var_instring(64)

            'azzero i settori inseriti
            Settori_inseriti(0) = False
            Settori_inseriti(1) = False
            Settori_inseriti(2) = False
            Settori_inseriti(3) = False

            If (Var_instring(65) And 1) Then
                Settori_inseriti(0) = True
            End If
            If (Var_instring(65) And 2) Then
                Settori_inseriti(1) = True
            End If
            If (Var_instring(65) And 4) Then
                Settori_inseriti(2) = True
            End If
            If (Var_instring(65) And (1 << 3)) Then
                Settori_inseriti(3) = True
            End If

            If Stop_txrx = True Then GoTo LBL_ESCI

            ' Sectors and Setup are saved together here. This Setup Update also stores the audio,
            ' action and exit-time values set from this block.
            Me.Validate()
            Sicurezza_Settori_BindingSource.EndEdit()
            Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
            Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
            ' The grid source is refreshed from the sector query, so it shows the descriptions
            ' just saved.
            Sicurezza_settori_tab.DataSource = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy
            SetUpBindingSource.EndEdit()
            SetupTableAdapter.Update(Me.DatiDataSet.Setup)
            SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

            'leggo messaggi per ogni uscita 
            'Leggo Uscite
            Indirizzo = &HFD00  ' Leggo da 64768
            ' Block &HFD00 holds outputs 1 and 2, 32 bytes each: a 15-character command, a
            ' 15-character name, a timing byte and an identification flag.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            SICUREZZA = ""
            For z = 0 To 14  'inseriico il mex per le uscite
                If ((Var_instring(z + 2) > 31) And (Var_instring(z + 2) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(z + 2))
            Next z
            DatiDataSet.Gsm_Uscite.Rows(0)("Mex_Comando") = SICUREZZA  'inseriisco nel .dbf il testo mex
            SICUREZZA = ""
            For z = 15 To 29  'inseriico il nome
                If ((Var_instring(z + 2) > 31) And (Var_instring(z + 2) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(z + 2))
            Next z
            DatiDataSet.Gsm_Uscite.Rows(0)("Nome_Uscita") = SICUREZZA
            ' A timing byte of 255 leaves the type and the timer untouched. 0 means Commutata, 1
            ' means Impulsivo, and any other value means Timer, with that value stored in Timer.
            ' Val applied to the byte gives back the same number.
            If Val(Var_instring(32)) <> 255 Then
                'leggo il tempo di pulsazione
                DatiDataSet.Gsm_Uscite.Rows(0)("Timer") = Val(Var_instring(32))
                DatiDataSet.Gsm_Uscite.Rows(0)("Uscita_tipo") = "Timer"
                If Val(Var_instring(32)) = 0 Then DatiDataSet.Gsm_Uscite.Rows(0)("Uscita_tipo") = "Commutata"
                If Val(Var_instring(32)) = 1 Then DatiDataSet.Gsm_Uscite.Rows(0)("Uscita_tipo") = "Impulsivo"
            End If
            If Val(Var_instring(33)) = 1 Then DatiDataSet.Gsm_Uscite.Rows(0)("Tipo_Id_chiamata") = True Else DatiDataSet.Gsm_Uscite.Rows(0)("Tipo_Id_chiamata") = False

            SICUREZZA = ""
            For z = 32 To 46  'inseriico il mex per le uscite
                If ((Var_instring(z + 2) > 31) And (Var_instring(z + 2) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(z + 2))
            Next z
            DatiDataSet.Gsm_Uscite.Rows(1)("Mex_Comando") = SICUREZZA  'inseriisco nel .dbf il testo mex
            SICUREZZA = ""
            For z = 47 To 61  'inseriico il nome
                If ((Var_instring(z + 2) > 31) And (Var_instring(z + 2) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(z + 2))
            Next z
            DatiDataSet.Gsm_Uscite.Rows(1)("Nome_Uscita") = SICUREZZA
            ' Output 2 uses offsets 34 to 65. Here 250 also selects Settori; that check comes
            ' after Timer was set, so Timer still holds 250.
            If Val(Var_instring(64)) <> 255 Then
                'leggo il tempo di pulsazione
                DatiDataSet.Gsm_Uscite.Rows(1)("Timer") = Val(Var_instring(64))
                DatiDataSet.Gsm_Uscite.Rows(1)("Uscita_tipo") = "Timer"
                If Val(Var_instring(64)) = 0 Then DatiDataSet.Gsm_Uscite.Rows(1)("Uscita_tipo") = "Commutata"
                If Val(Var_instring(64)) = 1 Then DatiDataSet.Gsm_Uscite.Rows(1)("Uscita_tipo") = "Impulsivo"
                If Val(Var_instring(64)) = 250 Then DatiDataSet.Gsm_Uscite.Rows(1)("Uscita_tipo") = "Settori"
            End If
            If Val(Var_instring(65)) = 1 Then DatiDataSet.Gsm_Uscite.Rows(1)("Tipo_Id_chiamata") = True Else DatiDataSet.Gsm_Uscite.Rows(1)("Tipo_Id_chiamata") = False
            ' Aggiorna_Barra receives the fixed position 1 here, not a loop counter.
            Aggiorna_Barra(Barra_Azzera, 80, 90, 1, 2 - 1)

            If Stop_txrx = True Then GoTo LBL_ESCI
            conta_gsm = 0
            ''------------------Leggo comando GSM------------
            Indirizzo = &HF580
            ' Ten blocks starting at &HF580 give twenty GSM actions, two per block, stored in
            ' Azioni_Gsm rows 0 to 19 through conta_gsm, which was reset to 0 just above. Record 0
            ' takes its 30-character message from offsets 2–31 and its flags from offset 32.
            ' Record 1 takes offsets 33–62 and flag 64. Flag bits 0 to 7 set Tel1 to Tel8, so a
            ' flag of 5 sets Tel1 and Tel3.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            For i = 0 To 9
                high_byte = Indirizzo \ 256
                low_byte = Indirizzo Mod 256
                ricezione(3) = high_byte
                ricezione(4) = low_byte
                If COM <> "TCP" Then
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(ricezione, 0, 6)
                    wre = presenza_rs232(66, 2)
                    If wre = False Then GoTo LBL_NO_COM
                Else
                    NetStream.Write(ricezione, 0, 6)
                    wre = leggi_socket_TCP(66, 2000)
                    If wre = False Then GoTo LBL_NO_COM
                End If
                For z = 0 To 1  ' leggo prima Stringa poi setup in sequenza
                    SICUREZZA = ""
                    For j = 0 To 29  ' scrivo il mex
                        If ((Var_instring(j + 2 + (z * 31)) > 31) And (Var_instring(j + 2 + (z * 31)) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2 + (z * 31)))
                    Next j
                    DatiDataSet.Azioni_Gsm(conta_gsm).Item("Messaggio") = SICUREZZA
                    SICUREZZA = ""
                    If (Var_instring(32 + (z * 32)) And 1) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel1") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel1") = False
                    If (Var_instring(32 + (z * 32)) And 2) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel2") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel2") = False
                    If (Var_instring(32 + (z * 32)) And 4) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel3") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel3") = False
                    If (Var_instring(32 + (z * 32)) And 8) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel4") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel4") = False
                    If (Var_instring(32 + (z * 32)) And 16) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel5") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel5") = False
                    If (Var_instring(32 + (z * 32)) And 32) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel6") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel6") = False
                    If (Var_instring(32 + (z * 32)) And 64) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel7") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel7") = False
                    If (Var_instring(32 + (z * 32)) And 128) Then DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel8") = True Else DatiDataSet.Azioni_Gsm.Rows(conta_gsm)("Tel8") = False

                    conta_gsm = conta_gsm + 1
                Next z
                Indirizzo = Indirizzo + 64
                ' A stop here leaves the actions already decoded unsaved, because their Update
                ' runs only after the last block of the phases below.
                If Stop_txrx = True Then GoTo LBL_ESCI
            Next i


            'devo leggere i messaggi messi uso nessuno e non ho voglia di riscrivere una funzione per rilegere le uscite central qui i ho la pappa pronta
            Indirizzo = &HF800 '63488

            ' Block &HF800 holds outputs 3 and 4, stored in Gsm_Uscite rows 2 and 3. Output 3 uses
            ' message offsets 2–16 and name 17–31; output 4 uses 33–47 and 48–62. No timing is
            ' read for these two.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            For i = 0 To 1  'leggo le 2 uscite
                SICUREZZA = ""
                For j = 0 To 14  'inseriico il mex
                    If ((Var_instring(j + 2 + (i * 31)) > 31) And (Var_instring(j + 2 + (i * 31)) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2 + (i * 31)))
                Next j
                DatiDataSet.Gsm_Uscite.Rows(2 + i)("Mex_Comando") = SICUREZZA

                SICUREZZA = ""
                For j = 15 To 29  'inseriico il nome
                    If ((Var_instring(j + 2 + (i * 31)) > 31) And (Var_instring(j + 2 + (i * 31)) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2 + (i * 31)))
                Next j
                DatiDataSet.Gsm_Uscite.Rows(2 + i)("Nome_Uscita") = SICUREZZA
            Next i

            If Stop_txrx = True Then GoTo LBL_ESCI
            ' Five blocks from &HF840 give ten internal actions in Azioni_Gsm_Interne rows 0 to 9.
            ' Each has a 15-character message, a 15-character name, a type and a peripheral, and a
            ' 255 in either of the last two bytes stores 0.
            conta_gsm = 0
            'con redirezione GSM 63.568 - 63.926
            Indirizzo = &HF840  '63552
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            For i = 0 To 4
                high_byte = Indirizzo \ 256
                low_byte = Indirizzo Mod 256
                ricezione(3) = high_byte
                ricezione(4) = low_byte
                If COM <> "TCP" Then
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(ricezione, 0, 6)
                    wre = presenza_rs232(66, 2)
                    If wre = False Then GoTo LBL_NO_COM
                Else
                    NetStream.Write(ricezione, 0, 6)
                    wre = leggi_socket_TCP(66, 2000)
                    If wre = False Then GoTo LBL_NO_COM
                End If
                For z = 0 To 1
                    'azioni central
                    'mesaggio 2+z*31
                    'periferica z*32+33
                    'tipo z*32+32
                    SICUREZZA = ""
                    For j = 0 To 14  'inseriico il mex
                        If ((Var_instring(j + 2 + (z * 31)) > 31) And (Var_instring(j + 2 + (z * 31)) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2 + (z * 31)))
                    Next j
                    DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Messaggio") = SICUREZZA

                    'acquisisco il nome
                    SICUREZZA = ""
                    For j = 15 To 29  'inseriico il nome
                        If ((Var_instring(j + 2 + (z * 31)) > 31) And (Var_instring(j + 2 + (z * 31)) < 123)) Then SICUREZZA = SICUREZZA + Chr(Var_instring(j + 2 + (z * 31)))
                    Next j
                    DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Nome_Out") = SICUREZZA

                    If Var_instring(32 + (z * 32)) <> 255 Then DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Tipo") = Var_instring(32 + (z * 32)) Else DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Tipo") = 0

                    If Var_instring(33 + (z * 32)) <> 255 Then DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Periferica") = Var_instring(33 + (z * 32)) Else DatiDataSet.Azioni_Gsm_Interne.Item(conta_gsm).Item("Periferica") = 0
                    conta_gsm = conta_gsm + 1
                Next z
                Indirizzo = Indirizzo + 64
                Aggiorna_Barra(Barra_Azzera, 90, 100, 1, 2 - 1)
                If Stop_txrx = True Then GoTo LBL_ESCI

            Next i
            '--------------------------------------------------------------------------------

            Me.Validate()
            ' Outputs, GSM actions and internal actions are saved together, only after all of
            ' their blocks are read. A stop or timeout during those phases therefore saves none of
            ' them.
            Gsm_Out_BindingSource.EndEdit()
            Gsm_UsciteTableAdapter.Update(Me.DatiDataSet.Gsm_Uscite)
            Gsm_UsciteTableAdapter.Fill(Me.DatiDataSet.Gsm_Uscite)

            Azioni_Gsm_BindingSource.EndEdit()
            Azioni_GsmTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm)
            Azioni_GsmTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm)

            Azioni_Gsm_Interne_BindingSource.EndEdit()
            Azioni_Gsm_InterneTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm_Interne)
            Azioni_Gsm_InterneTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm_Interne)

            ' Block &HFD80: offsets 2–17 hold the provider number looked up below, and offsets
            ' 34–49 hold a second provider string.
            Indirizzo = &HFD80  ' Leggo da lab posizione 64896 numero gestore 1
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            SICUREZZA = ""
            For j = 0 To 15
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            'imposto il gestore 
            z = tabella_gestori_bind.Find("Numero_ric_credito", SICUREZZA)
            ' Find returns the position of the row whose Numero_ric_credito equals the text, or
            ' -1. That position indexes DatiDataSet.Gsm_Gestori, and the row's ID becomes the
            ' Setup provider, saved at once. An unknown number leaves Gestore unchanged.
            If z > -1 Then
                DatiDataSet.Setup.Rows(0)("Gestore") = DatiDataSet.Gsm_Gestori.Rows(z)("ID_Gestore")
                Me.Validate()
                SetUpBindingSource.EndEdit()
                SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                SetupTableAdapter.Fill(Me.DatiDataSet.Setup)
            End If

            ' Gestore_letto keeps nine provider strings, in slots 0 to 8, whether or not a match
            ' was found.
            Gestore_letto(0) = SICUREZZA

            SICUREZZA = ""
            For j = 32 To 47
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(1) = SICUREZZA

            ' Block &HFDC0 splits into four 16-byte strings at offsets 2–17, 18–33, 34–49 and
            ' 50–65, which go into slots 2 to 5 of Gestore_letto.
            Indirizzo = &HFDC0  ' Leggo da lab posizione 64960 numero gestore 2
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            SICUREZZA = ""
            For j = 0 To 15
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(2) = SICUREZZA
            SICUREZZA = ""
            For j = 16 To 31
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(3) = SICUREZZA
            SICUREZZA = ""
            For j = 32 To 47
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(4) = SICUREZZA
            SICUREZZA = ""
            For j = 48 To 63
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(5) = SICUREZZA

            If Stop_txrx = True Then GoTo LBL_ESCI
            ' Termino La lettura ripremio numeri di telefono

            Indirizzo = &HFE00  ' Leggo da lab posizione 65024 numero gestore 3
            ' Block &HFE00: a 32-byte string at offsets 2–33, then two more fields starting at
            ' offsets 34 and 50.
            ricezione(0) = 200
            ricezione(1) = 6
            ricezione(2) = 1 'Accensione
            ricezione(5) = 64
            high_byte = Indirizzo \ 256
            low_byte = Indirizzo Mod 256
            ricezione(3) = high_byte
            ricezione(4) = low_byte
            If COM <> "TCP" Then
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(ricezione, 0, 6)
                wre = presenza_rs232(66, 2)
                If wre = False Then GoTo LBL_NO_COM
            Else
                NetStream.Write(ricezione, 0, 6)
                wre = leggi_socket_TCP(66, 2000)
                If wre = False Then GoTo LBL_NO_COM
            End If
            'leggo campo 0-31
            SICUREZZA = ""
            For j = 0 To 31
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(6) = SICUREZZA
            '32-63

            SICUREZZA = ""
            For j = 32 To 47
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(7) = SICUREZZA
            SICUREZZA = ""
            ' The j < 56 test admits only j from 48 to 55, so slot 8 holds at most the eight bytes
            ' at offsets 50 to 57.
            For j = 48 To 63
                If (Var_instring(2 + j) > 31) And (Var_instring(2 + j) < 123) And (j < 56) Then SICUREZZA = SICUREZZA + Chr(Var_instring(2 + j))
            Next
            Gestore_letto(8) = SICUREZZA
            If Stop_txrx = True Then GoTo LBL_ESCI

        End If

        ' The handlers are removed while the grid is rebound, so changing DataSource does not
        ' trigger them, and then added back. Removing before adding also keeps a single
        ' subscription.
        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

        ' invece di caricare dati fitizi uso quelli che ho caricato fino al lettura
        Utenti.DataSource = tabella_utenti
        ' The grid shows tabella_utenti through Utenti. After a users-only or full read with
        ' users, that is the list just reloaded; otherwise it is the list already held.
        Data_Utenti.DataSource = Utenti

        AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

        RemoveHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged

        ' The combo box is loaded manually from tabella_utenti, with three display columns and
        ' ID_Personale as the value. Setting SelectedIndex to -1 leaves nothing selected; its
        ' handler is detached meanwhile so that reset does not trigger it.
        Telefono_Ricerca.Text = ""
        Telefono_Ricerca.Items.Clear()
        Telefono_Ricerca.LoadingType = CaricamentoCombo.Manuale
        Telefono_Ricerca.SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}
        Telefono_Ricerca.SourceDataTable = tabella_utenti
        Telefono_Ricerca.ValueMember = "ID_Personale"
        Telefono_Ricerca.SelectedIndex = -1

        AddHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged

        RemoveHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Ricerca_Numero_SelectedIndexChanged

        Dim UtentiAdmin As DataTable
        Dim NewRiga As DataRow

        ' The administrators list gets an extra first row, "Nessun Numero", whose other columns
        ' stay null, offering a choice of no number.
        UtentiAdmin = PersonaleTableAdapter.Utenti_AdminGetDataBy
        NewRiga = UtentiAdmin.NewRow
        NewRiga("Telefono") = "Nessun Numero"
        UtentiAdmin.Rows.InsertAt(NewRiga, 0)

        Ricerca_Numero.Text = ""
        Ricerca_Numero.Items.Clear()
        Ricerca_Numero.LoadingType = CaricamentoCombo.Manuale
        Ricerca_Numero.SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}
        Ricerca_Numero.SourceDataTable = UtentiAdmin
        Ricerca_Numero.ValueMember = "ID_Personale"
        Ricerca_Numero.SelectedIndex = -1

        AddHandler Ricerca_Numero.SelectedIndexChanged, AddressOf Ricerca_Numero_SelectedIndexChanged

        ' Load_IN_OUT runs only after a full read, once every input and output table has been
        ' reloaded.
        If TipoSave = "ALL" Then Load_IN_OUT()

        ' This flag is set only when the read reaches this point, so a stop, timeout or error
        ' skips it. The next call sees the flag and offers to save before overwriting.
        modifica_database = True


' Shared exit for success, refusal, stop, timeout and error. It closes the serial port if open,
' hides every progress control, enables Esci and resets Stop_txrx so the next read starts clean.
' The message appears only when a stop caused the exit.
LBL_ESCI:
        If COM <> "TCP" Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
        End If
        Barra.Visible = False
        Barra_download.Visible = False
        Barra_Azzera.Visible = False
        Contatori_utenti.Visible = False
        Label_utenti.Visible = False
        Esci.Enabled = True
        If Stop_txrx = True Then
            MessaggioComunicazione("Fine Connessione!!! Riprovare", True, True, 2000)
        End If
        Stop_txrx = False
        Button_Stop_Sistema.Visible = False
        Exit Sub

' Reached when a wait returns False. Tables saved in earlier phases keep the data already written.
LBL_NO_COM:
        ' Se va in timeout
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)

        GoTo LBL_ESCI
errore:
        ' Error numbers 5 and 57 close the connections through Chiudi_Connessioni without a
        ' message; any other error shows its description. Resume LBL_ESCI clears the error and
        ' runs the normal cleanup.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()


        Else
            MsgBox(Err.Description, vbOKOnly)

        End If

        Resume LBL_ESCI
    End Sub



End Class
