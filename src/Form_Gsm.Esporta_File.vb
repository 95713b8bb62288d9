' Exports the GSM unit's configuration from the database to a plain text file, one section after
' another. Esporta_File loads every table it needs through the form's table adapters, then writes
' each section as a tag line followed by numbered data lines. Most data lines are built the same
' way: a shared byte array is filled with &HFF, text columns are copied into fixed slots as
' character codes, and flag bytes are built bit by bit. The slots are then written as decimal
' numbers followed by '^', with '$' closing each field group. The form's progress bar is shown
' during the run and hidden at the end or after an error, and on success the project label is
' refreshed.
Partial Public Class Form_Gsm
    Inherits Form

#Region "FUNZIONI CREAZIONE FILE"
    ''' <summary>
    ''' Writes the whole export to nome_file. Sections must stay in this order because each one is
    ''' its tag line followed by its rows. Many sections assume fixed row counts: 8 inputs, 4
    ''' outputs, 4 sectors, 20 service messages and 10 internal messages. A table with fewer rows
    ''' raises an error on the row index, and control jumps to Errore.
    ''' </summary>
    Private Sub Esporta_File(ByVal nome_file As String)

        ' Any runtime error from here on jumps to Errore, which shows the message, closes the
        ' writer and resumes at Fine; the method has no other error handling.
        On Error GoTo Errore

        Dim num_giorno As Integer
        Dim indice As Integer
        Dim tabella_orari As DataTable
        Dim bs_orari As New BindingSource
        ' Scratch record buffer shared by every section; only slots 6 and above are used. Each
        ' section resets the slot range it uses before filling it, so values from the previous
        ' section or row never reach the next line.
        Dim buffer_app(100) As Byte
        Dim riga_file As String
        ' Byte counters, used as loop variables for short text fields and as the high and middle
        ' parts of a split password.
        Dim conta1, conta2 As Byte
        Dim conta As Integer
        Dim conta3 As Integer
        Dim indice_tabella As Integer
        Dim tb_utenti, tb_ingressi_input, tb_uscite_input, tb_azioni_gsm_input As DataTable
        Dim tb_parametri_temp, tb_setup, tb_set_districara, tb_sic_settori, tb_sic_ingressi As DataTable
        Dim stringa_utente As String
        Dim bs_dati_utenti_input As New BindingSource


        ' InStr looks for '.txt' anywhere in the path, so both 'a.txt' and 'a.txt.old' pass.
        ' Otherwise the method goes straight to Fine and no file is created or touched.
        If Not InStr(nome_file, ".txt") > 0 Then
            GoTo Fine
        End If

        ' The StreamWriter overwrites an existing file and writes UTF-8 by default. It is closed
        ' only at the end of a successful run or in the error handler.
        Dim scrivi_file As New IO.StreamWriter(nome_file)

        ChangeProgBarColor(Barra_parameter, ProgressBarColor.Green)
        Barra_parameter.Value = 0
        Barra_parameter.Visible = True


        'Recupero utenti
        RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        ' Both grid handlers are detached here and attached again once all tables are loaded. The
        ' Remove and Add pairs must stay matched, because adding a handler twice makes it run
        ' twice per event.
        RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

        ' The user table feeds both the UTENTI count line and the first data section.
        tb_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
        bs_dati_utenti_input.DataSource = tb_utenti

        'Recupero orario accessi
        tabella_orari = Orario_AccessiTableAdapter.GetData()
        ' The access-hour table is wrapped in a BindingSource so Find can turn an
        ' ID_Orario_Accessi value into that row's position. The position, not the ID, is what the
        ' file stores as a profile number, both in user slot 35 and in PROFILOSETTORI.
        bs_orari.DataSource = tabella_orari

        'Recupero dispositivi
        tb_ingressi_input = Gsm_IngressiTableAdapter.GetData
        tb_uscite_input = Gsm_UsciteTableAdapter.GetData
        tb_azioni_gsm_input = Azioni_GsmTableAdapter.GetData

        'Recupero utenti admin
        tb_parametri_temp = PersonaleTableAdapter.Utenti_AdminGetDataBy
        'Recupero Parametri
        tb_setup = SetupTableAdapter.GetData

        ' Only the first setup row is read anywhere in this method, and its Gestore value picks
        ' the operator row later used for GESTORI1 and NADMI1. With no setup row, Rows(0) raises
        ' an error and the export stops at Errore.
        tb_set_districara = Gsm_GestoriTableAdapter.Gestori_SelGetDataBy(tb_setup.Rows(0).Item("Gestore"))

        'Recupero settori
        tb_sic_settori = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy
        'Recupero Tabella ingressi
        tb_sic_ingressi = Sicurezza_IngressiTableAdapter.GetData
        ''Recupero tabella messaggi interni
        tabella_mex_azioni_interne = Azioni_Gsm_InterneTableAdapter.GetData
        '====================================================================================

        AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
        AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

        '----------SCRITTURA FILE-----------
        If PABX_GSM = "GSMACCESS" Then scrivi_file.WriteLine("GSMACCESS")
        ' If PABX_GSM matches neither value, no header line is written and the file starts
        ' directly with the UTENTI tag.
        If PABX_GSM = "GSMSIC" Then scrivi_file.WriteLine("GSMCONTROL")

        '1) Numero utenti
        scrivi_file.WriteLine("UTENTI" & Format(tb_utenti.Rows.Count))

        'Utenti

        If tb_utenti.Rows.Count > 0 Then

            ' One line per user: the Interno_Gsm text, then four groups. These are 12 header
            ' characters (slots 6–17), 16 phone characters (18–33), the flag byte (34) and the
            ' access profile (35).
            For indice_tabella = 0 To tb_utenti.Rows.Count - 1 Step 1

                'azzero buffer 
                For conta = 6 To 38 Step 1
                    ' Slots 6–38 start at &HFF, so unused character positions and a profile that
                    ' is not found are written as 255.
                    buffer_app(conta) = &HFF
                Next

                If Not IsDBNull(tb_utenti.Rows(indice_tabella).Item("Interno_Gsm")) Then
                    riga_file = tb_utenti.Rows(indice_tabella).Item("Interno_Gsm") + "$"
                Else 'non presente
                    ' A user without Interno_Gsm gets '/' as the line prefix.
                    riga_file = "/" & "$"
                End If


                If Not IsDBNull(tb_utenti.Rows(indice_tabella).Item("Intestazione")) Then
                    For conta = 0 To 11 Step 1
                        If conta <= Len(tb_utenti.Rows(indice_tabella).Item("Intestazione")) - 1 Then
                            ' Intestazione is cut to 12 characters. For 'ABC', slots 6, 7 and 8
                            ' get 65, 66 and 67, and slots 9–17 stay 255.
                            buffer_app(conta + 6) = Asc(tb_utenti.Rows(indice_tabella).Item("Intestazione")(conta))
                        End If
                    Next
                End If

                If Not IsDBNull(tb_utenti.Rows(indice_tabella).Item("Telefono")) Then
                    For conta = 0 To 15 Step 1
                        If conta <= Len(tb_utenti.Rows(indice_tabella).Item("Telefono")) - 1 Then
                            ' Only characters with codes 48 to 58 ('0'–'9' and ':') are copied,
                            ' each into the slot matching its position, and the number is cut to
                            ' 16 characters. Any other character leaves its slot at 255 instead of
                            ' shifting later digits left. For '+390', slot 18 stays 255 and slots
                            ' 19–21 get 51, 57 and 48.
                            If Asc(tb_utenti.Rows(indice_tabella).Item("Telefono")(conta)) >= 48 And Asc(tb_utenti.Rows(indice_tabella).Item("Telefono")(conta)) <= 58 Then buffer_app(conta + 18) = Asc(tb_utenti.Rows(indice_tabella).Item("Telefono")(conta))
                        End If
                    Next
                End If

                buffer_app(34) = &H4
                ' Bit &H4 is always set, and bit &H1 is added for an administrator, giving 5
                ' instead of 4.
                If tb_utenti.Rows(indice_tabella).Item("Amministratore") = True Then buffer_app(34) = buffer_app(34) Or &H1

                indice = bs_orari.Find("ID_Orario_Accessi", tb_utenti.Rows(indice_tabella).Item("Orario_Accessi"))

                If indice > -1 Then
                    ' Find returns the zero-based position of the matching profile row, or -1 if
                    ' there is none. Only positions 0 to 4 are stored, so a missing profile or the
                    ' sixth and later profiles leave 255.
                    If indice <= 4 Then
                        buffer_app(35) = indice
                    End If
                End If

                For conta = 6 To 35 Step 1

                    Select Case conta
                        ' A '$' after slots 17, 33, 34 and 35 closes each group. A non-admin user
                        ' on the first profile therefore ends with '...255^$4^$0^$'.
                        Case 17, 33, 34, 35
                            riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                        Case Else
                            riga_file = riga_file & Format(buffer_app(conta)) & "^"
                    End Select
                Next

                scrivi_file.WriteLine(riga_file)
                ' User lines advance the progress bar across the 0–50 band, one step per line.
                Aggiorna_Barra(Barra_parameter, 0, 50, indice_tabella, tb_utenti.Rows.Count)
            Next

        End If

        '2) Creazione Orario 5

        scrivi_file.WriteLine("ORARIO5")
        ' Exactly five profile lines, numbered 1 to 5, are always written, even when the table has
        ' fewer rows.
        For num_giorno = 0 To 4 Step 1
            'Azzero buffer
            For conta = 6 To 61 Step 1
                ' Slots 6–61 hold 28 pairs, four per weekday from Monday to Sunday, and start at 0
                ' rather than 255. Slots 62–70 are set to &HFF but are not part of this section's
                ' line.
                buffer_app(conta) = 0
            Next
            For conta = 62 To 70 Step 1
                buffer_app(conta) = &HFF
            Next

            riga_file = Format(num_giorno + 1) & "$"

            ' Rows after the fifth are never exported. The row order returned by GetData decides
            ' which profiles get numbers 1–5, the same positions bs_orari.Find reports above. A
            ' missing row leaves all 56 slots at 0.
            If num_giorno <= tabella_orari.Rows.Count - 1 Then
                ' Each time column goes to its own even start slot through
                ' Inserisci_giorno_profilo, from 6 for Monday entry up to 60 for Sunday exit. A
                ' null time leaves that pair at 0.
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Lunedi_entrata")) Then Inserisci_giorno_profilo(buffer_app, 6, tabella_orari.Rows(num_giorno).Item("Lunedi_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Lunedi_pausa")) Then Inserisci_giorno_profilo(buffer_app, 8, tabella_orari.Rows(num_giorno).Item("Lunedi_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Lunedi_rientro")) Then Inserisci_giorno_profilo(buffer_app, 10, tabella_orari.Rows(num_giorno).Item("Lunedi_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Lunedi_uscita")) Then Inserisci_giorno_profilo(buffer_app, 12, tabella_orari.Rows(num_giorno).Item("Lunedi_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Martedi_entrata")) Then Inserisci_giorno_profilo(buffer_app, 14, tabella_orari.Rows(num_giorno).Item("Martedi_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Martedi_pausa")) Then Inserisci_giorno_profilo(buffer_app, 16, tabella_orari.Rows(num_giorno).Item("Martedi_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Martedi_rientro")) Then Inserisci_giorno_profilo(buffer_app, 18, tabella_orari.Rows(num_giorno).Item("Martedi_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Martedi_uscita")) Then Inserisci_giorno_profilo(buffer_app, 20, tabella_orari.Rows(num_giorno).Item("Martedi_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Mercoledi_entrata")) Then Inserisci_giorno_profilo(buffer_app, 22, tabella_orari.Rows(num_giorno).Item("Mercoledi_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Mercoledi_pausa")) Then Inserisci_giorno_profilo(buffer_app, 24, tabella_orari.Rows(num_giorno).Item("Mercoledi_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Mercoledi_rientro")) Then Inserisci_giorno_profilo(buffer_app, 26, tabella_orari.Rows(num_giorno).Item("Mercoledi_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Mercoledi_uscita")) Then Inserisci_giorno_profilo(buffer_app, 28, tabella_orari.Rows(num_giorno).Item("Mercoledi_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Giovedi_entrata")) Then Inserisci_giorno_profilo(buffer_app, 30, tabella_orari.Rows(num_giorno).Item("Giovedi_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Giovedi_pausa")) Then Inserisci_giorno_profilo(buffer_app, 32, tabella_orari.Rows(num_giorno).Item("Giovedi_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Giovedi_rientro")) Then Inserisci_giorno_profilo(buffer_app, 34, tabella_orari.Rows(num_giorno).Item("Giovedi_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Giovedi_uscita")) Then Inserisci_giorno_profilo(buffer_app, 36, tabella_orari.Rows(num_giorno).Item("Giovedi_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Venerdi_entrata")) Then Inserisci_giorno_profilo(buffer_app, 38, tabella_orari.Rows(num_giorno).Item("Venerdi_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Venerdi_pausa")) Then Inserisci_giorno_profilo(buffer_app, 40, tabella_orari.Rows(num_giorno).Item("Venerdi_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Venerdi_rientro")) Then Inserisci_giorno_profilo(buffer_app, 42, tabella_orari.Rows(num_giorno).Item("Venerdi_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Venerdi_uscita")) Then Inserisci_giorno_profilo(buffer_app, 44, tabella_orari.Rows(num_giorno).Item("Venerdi_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Sabato_entrata")) Then Inserisci_giorno_profilo(buffer_app, 46, tabella_orari.Rows(num_giorno).Item("Sabato_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Sabato_pausa")) Then Inserisci_giorno_profilo(buffer_app, 48, tabella_orari.Rows(num_giorno).Item("Sabato_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Sabato_rientro")) Then Inserisci_giorno_profilo(buffer_app, 50, tabella_orari.Rows(num_giorno).Item("Sabato_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Sabato_uscita")) Then Inserisci_giorno_profilo(buffer_app, 52, tabella_orari.Rows(num_giorno).Item("Sabato_uscita"))

                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Domenica_entrata")) Then Inserisci_giorno_profilo(buffer_app, 54, tabella_orari.Rows(num_giorno).Item("Domenica_entrata"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Domenica_pausa")) Then Inserisci_giorno_profilo(buffer_app, 56, tabella_orari.Rows(num_giorno).Item("Domenica_pausa"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Domenica_rientro")) Then Inserisci_giorno_profilo(buffer_app, 58, tabella_orari.Rows(num_giorno).Item("Domenica_rientro"))
                If Not IsDBNull(tabella_orari.Rows(num_giorno).Item("Domenica_uscita")) Then Inserisci_giorno_profilo(buffer_app, 60, tabella_orari.Rows(num_giorno).Item("Domenica_uscita"))
            End If


            For conta = 6 To 61 Step 1

                ' Even slots are followed by ':' and odd slots by '^$', so each pair becomes one
                ' group. Slots holding 8 and 30 give '8:30^$', and an unset pair gives '0:0^$'.
                If conta Mod 2 <> 0 Then
                    riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                Else
                    riga_file = riga_file & Format(buffer_app(conta)) & ":"
                End If
            Next

            scrivi_file.WriteLine(riga_file)
            ' Uses band 50–70, with a divisor of 4 because num_giorno runs from 0 to 4.
            Aggiorna_Barra(Barra_parameter, 50, 70, num_giorno, 4)

        Next
        '-------------------

        '3) Creazione SETTORI
        scrivi_file.WriteLine("SETIN8")

        ' Eight input lines are always written. tb_sic_ingressi and tb_ingressi_input are indexed
        ' in parallel, so row i of both tables feeds the same line, and each needs at least eight
        ' rows.
        For indice_tabella = 0 To 7 Step 1

            'Azzera il buffer
            For conta = 6 To 37
                buffer_app(conta) = &HFF
            Next

            riga_file = Format(indice_tabella + 1) & "$"
            'Descrizione
            If Not IsDBNull(tb_sic_ingressi.Rows(indice_tabella).Item("Descrizione")) Then
                For conta = 0 To 29 Step 1
                    If conta <= Len(tb_sic_ingressi.Rows(indice_tabella).Item("Descrizione")) - 1 Then
                        ' The description is cut to 30 characters, in slots 6–35.
                        buffer_app(conta + 6) = Asc(tb_sic_ingressi.Rows(indice_tabella).Item("Descrizione")(conta))
                    End If
                Next
            End If

            ' Byte 36 is rebuilt from zero. &H1 and &H2 come from the on and off message enables,
            ' &H4 or &H8 from the input type, and &H10, &H20, &H40 and &H80 from Invio_Out2,
            ' Invio_Out1, Invio_fonia and Invio_Mex.
            buffer_app(36) = &H0

            If tb_ingressi_input.Rows(indice_tabella).Item("Abilita_mex_on") = True Then buffer_app(36) = buffer_app(36) Or &H1

            If tb_ingressi_input.Rows(indice_tabella).Item("Abilita_mex_off") = True Then buffer_app(36) = buffer_app(36) Or &H2
            ' Only the exact strings 'Bilanciato' and 'Analogico' set a type bit; any other value
            ' leaves both bits clear.
            Select Case tb_ingressi_input.Rows(indice_tabella).Item("Ingresso_tipo")
                Case "Bilanciato"
                    buffer_app(36) = buffer_app(36) Or &H4
                Case "Analogico"
                    buffer_app(36) = buffer_app(36) Or &H8
                Case Else
            End Select
            If tb_ingressi_input.Rows(indice_tabella).Item("Invio_Out2") = True Then buffer_app(36) = buffer_app(36) Or &H10
            If tb_ingressi_input.Rows(indice_tabella).Item("Invio_Out1") = True Then buffer_app(36) = buffer_app(36) Or &H20
            If tb_ingressi_input.Rows(indice_tabella).Item("Invio_fonia") = True Then buffer_app(36) = buffer_app(36) Or &H40
            If tb_ingressi_input.Rows(indice_tabella).Item("Invio_Mex") = True Then buffer_app(36) = buffer_app(36) Or &H80


            buffer_app(37) = tb_ingressi_input.Rows(indice_tabella).Item("Preallarme")
            ' The shift puts Preallarme into bits 5–7, so only values 0–7 fit. The sector flags
            ' take bits 0–3, and bit 4 is set when Escluso is False. Example: Preallarme 2 with
            ' Settore1 and Settore3 on and not excluded gives 64 + 1 + 4 + 16 = 85.
            buffer_app(37) = buffer_app(37) << 5
            If tb_ingressi_input.Rows(indice_tabella).Item("Settore1") = True Then buffer_app(37) = buffer_app(37) Or &H1
            If tb_ingressi_input.Rows(indice_tabella).Item("Settore2") = True Then buffer_app(37) = buffer_app(37) Or &H2
            If tb_ingressi_input.Rows(indice_tabella).Item("Settore3") = True Then buffer_app(37) = buffer_app(37) Or &H4
            If tb_ingressi_input.Rows(indice_tabella).Item("Settore4") = True Then buffer_app(37) = buffer_app(37) Or &H8

            If tb_ingressi_input.Rows(indice_tabella).Item("Escluso") = False Then buffer_app(37) = buffer_app(37) Or &H10

            For conta = 6 To 37 Step 1
                Select Case conta
                    ' Groups close after slot 35 (end of the description), after the flag byte 36
                    ' and after byte 37.
                    Case 35, 36, 37
                        riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                    Case Else
                        riga_file = riga_file & Format(buffer_app(conta)) & "^"
                End Select
            Next

            scrivi_file.WriteLine(riga_file)
            ' Uses band 70–80.
            Aggiorna_Barra(Barra_parameter, 70, 80, indice_tabella, 7)

        Next
        '-------------------

        '4) Creazione messaggi SMS e FONIA

        scrivi_file.WriteLine("MEX-FON8")

        ' Each input line holds four 10-character texts at slots 6, 16, 26 and 36: SMS on, SMS
        ' off, call on and call off. Each text is its own group, closed after slots 15, 25, 35 and
        ' 45.
        For indice_tabella = 0 To 7 Step 1

            'Azzera il buffer
            For conta = 6 To 45
                buffer_app(conta) = &HFF
            Next

            riga_file = Format(indice_tabella + 1) & "$"

            'Messaggio on
            If Not IsDBNull(tb_ingressi_input.Rows(indice_tabella).Item("Mex_On")) Then
                ' conta1 and conta2 are Byte counters, and the 0–9 range fits them.
                For conta1 = 0 To 9 Step 1
                    If conta1 <= Len(tb_ingressi_input.Rows(indice_tabella).Item("Mex_On")) - 1 Then
                        buffer_app(conta1 + 6) = Asc(tb_ingressi_input.Rows(indice_tabella).Item("Mex_On")(conta1))
                    End If
                Next
            End If

            'Messaggio Off
            If Not IsDBNull(tb_ingressi_input.Rows(indice_tabella).Item("Mex_Off")) Then
                For conta2 = 0 To 9 Step 1
                    If conta2 <= Len(tb_ingressi_input.Rows(indice_tabella).Item("Mex_Off")) - 1 Then
                        buffer_app(conta2 + 16) = Asc(tb_ingressi_input.Rows(indice_tabella).Item("Mex_Off")(conta2))
                    End If
                Next
            End If

            'Chiamata on
            If Not IsDBNull(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_On")) Then
                For conta2 = 0 To 9 Step 1
                    If conta2 <= Len(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_On")) - 1 Then
                        buffer_app(conta2 + 26) = Asc(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_On")(conta2))
                    End If
                Next
            End If

            'Chiamata Off
            If Not IsDBNull(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_Off")) Then
                For conta2 = 0 To 9 Step 1
                    If conta2 <= Len(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_Off")) - 1 Then
                        buffer_app(conta2 + 36) = Asc(tb_ingressi_input.Rows(indice_tabella).Item("Fonia_Off")(conta2))
                    End If
                Next
            End If

            For conta = 6 To 45 Step 1

                Select Case conta
                    Case 15, 25, 35, 45
                        riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                    Case Else
                        riga_file = riga_file & Format(buffer_app(conta)) & "^"
                End Select
            Next

            scrivi_file.WriteLine(riga_file)
            Aggiorna_Barra(Barra_parameter, 80, 85, indice_tabella, 7)

        Next

        '----------------------

        '5) Creazione numeri SMS
        scrivi_file.WriteLine("NSMS8")
        ' For each of the eight inputs, columns Sms1–Sms8 are each passed to
        ' Restituisce_IntGSM_da_ID_Peronale. The query runs once for the Nothing test and again
        ' for the value, which is stored in the Integer indice and written as its own group. A
        ' Nothing result becomes 'NNN', so every line has eight groups, such as '1$12^$NNN^$...'.
        For indice_tabella = 0 To 7 Step 1
            riga_file = Format(indice_tabella + 1) & "$"
            For conta1 = 0 To 7 Step 1

                If Not IsNothing(PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tb_ingressi_input.Rows(indice_tabella).Item("Sms" & Format(conta1 + 1).ToString))) Then
                    indice = PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tb_ingressi_input.Rows(indice_tabella).Item("Sms" & Format(conta1 + 1).ToString))
                    riga_file = riga_file & Format(indice) & "^" & "$"
                Else
                    riga_file = riga_file & "NNN" & "^" & "$"
                End If
            Next
            scrivi_file.WriteLine(riga_file)
            Aggiorna_Barra(Barra_parameter, 85, 90, indice_tabella, 7)

        Next

        '6) Creazione numeri FONIA
        scrivi_file.WriteLine("NFON8")
        ' Same layout as NSMS8, but reading columns Tel1–Tel8.
        For indice_tabella = 0 To 7 Step 1
            riga_file = Format(indice_tabella + 1) & "$"
            For conta1 = 0 To 7 Step 1

                If Not IsNothing(PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tb_ingressi_input.Rows(indice_tabella).Item("Tel" & Format(conta1 + 1).ToString))) Then
                    indice = PersonaleTableAdapter.Restituisce_IntGSM_da_ID_Peronale(tb_ingressi_input.Rows(indice_tabella).Item("Tel" & Format(conta1 + 1).ToString))
                    riga_file = riga_file & Format(indice) & "^" & "$"
                Else
                    riga_file = riga_file & "NNN" & "^" & "$"
                End If
            Next
            scrivi_file.WriteLine(riga_file)
            Aggiorna_Barra(Barra_parameter, 90, 95, indice_tabella, 7)

        Next
        '-------------------
        '7) Creazione Uscite
        scrivi_file.WriteLine("SETOUT4")
        ' Four output lines: command text in slots 6–20 and name in 21–35 (15 characters each),
        ' with the timer byte in 36. This section does not move the progress bar.
        For indice_tabella = 0 To 3 Step 1

            'Azzera il buffer
            For conta = 6 To 36
                buffer_app(conta) = &HFF
            Next

            riga_file = Format(indice_tabella + 1) & "$"
            'messaggio comando
            If Not IsDBNull(tb_uscite_input.Rows(indice_tabella).Item("Mex_Comando")) Then
                For conta1 = 0 To 14 Step 1
                    If conta1 <= Len(tb_uscite_input.Rows(indice_tabella).Item("Mex_Comando")) - 1 Then
                        buffer_app(conta1 + 6) = Asc(tb_uscite_input.Rows(indice_tabella).Item("Mex_Comando")(conta1))
                    End If
                Next
            End If
            'Descrizione
            If Not IsDBNull(tb_uscite_input.Rows(indice_tabella).Item("Nome_Uscita")) Then
                For conta1 = 0 To 14 Step 1
                    If conta1 <= Len(tb_uscite_input.Rows(indice_tabella).Item("Nome_Uscita")) - 1 Then
                        buffer_app(conta1 + 21) = Asc(tb_uscite_input.Rows(indice_tabella).Item("Nome_Uscita")(conta1))
                    End If
                Next
            End If

            If Not IsDBNull(tb_uscite_input.Rows(indice_tabella).Item("Timer")) Then
                ' Timer is stored in a single byte, and a null timer is written as 255.
                buffer_app(36) = tb_uscite_input.Rows(indice_tabella).Item("Timer")
            End If

            For conta = 6 To 36 Step 1
                Select Case conta
                    Case 20, 35, 36
                        riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                    Case Else
                        riga_file = riga_file & Format(buffer_app(conta)) & "^"
                End Select
            Next

            scrivi_file.WriteLine(riga_file)
        Next
        '-------------------


        scrivi_file.WriteLine("TIPOTAST")
        ' TIPOTAST, AZIONITAST and PROFILOSETTORI each write a single line numbered 1, with every
        ' value in its own group.
        riga_file = Format(1) & "$"
        For conta = 0 To 7 Step 1
            ' TipoTastiera1 to TipoTastiera8 of the first setup row are formatted directly rather
            ' than going through the byte buffer; AZIONITAST does the same with Azione_CodPass1–4.
            riga_file = riga_file & Format(tb_setup.Rows(0).Item("TipoTastiera" & Format(conta + 1))) & "^" & "$"
        Next
        scrivi_file.WriteLine(riga_file)

        scrivi_file.WriteLine("AZIONITAST")
        riga_file = Format(1) & "$"
        For conta = 0 To 3 Step 1
            riga_file = riga_file & Format(tb_setup.Rows(0).Item("Azione_CodPass" & Format(conta + 1))) & "^" & "$"
        Next
        scrivi_file.WriteLine(riga_file)

        scrivi_file.WriteLine("PROFILOSETTORI")
        riga_file = Format(1) & "$"
        For conta = 0 To 3 Step 1
            ' Each sector profile is the position of its matching access-hour row, capped at 4.
            ' Unlike user slot 35, a missing profile or a position above 4 is written as 4, not
            ' 255. tb_sic_settori rows 0–3 are read, so four sector rows are required.
            indice = bs_orari.Find("ID_Orario_Accessi", tb_sic_settori.Rows(conta).Item("Profilo"))
            If indice > -1 Then
                If indice > 4 Then indice = 4
            Else
                indice = 4
            End If
            riga_file = riga_file & Format(indice) & "^" & "$"
        Next
        scrivi_file.WriteLine(riga_file)



        '-------------------
        scrivi_file.WriteLine("PASSOUT4")
        ' Each of Password1–Password4 is written as three groups, holding the high, middle and low
        ' byte of the value. A null value or one above 999999 becomes a single 'NNN' group, so
        ' password lines can differ in group count.
        For indice_tabella = 0 To 3 Step 1
            riga_file = Format(indice_tabella + 1) & "$"
            If Not IsDBNull(tb_setup.Rows(0).Item("Password" & Format(indice_tabella + 1))) Then
                If Val(tb_setup.Rows(0).Item("Password" & Format(indice_tabella + 1))) <= 999999 Then
                    ' Example: 123456 \ 65536 = 1, (123456 Mod 65536) \ 256 = 226, and 123456 Mod
                    ' 256 = 64, giving '1^$226^$64^$'. The 999999 limit keeps the high part at 15
                    ' at most, so it fits in the Byte conta1.
                    conta1 = tb_setup.Rows(0).Item("Password" & Format(indice_tabella + 1)) \ &H10000
                    conta2 = (tb_setup.Rows(0).Item("Password" & Format(indice_tabella + 1)) Mod &H10000) \ &H100
                    conta = (tb_setup.Rows(0).Item("Password" & Format(indice_tabella + 1)) Mod &H10000) Mod &H100
                    riga_file = riga_file & Format(conta1) & "^" & "$" & Format(conta2) & "^" & "$" & Format(conta) & "^" & "$"
                Else
                    riga_file = riga_file & "NNN" & "^" & "$"
                End If
            Else
                riga_file = riga_file & "NNN" & "^" & "$"
            End If
            scrivi_file.WriteLine(riga_file)
        Next
        '-------------------

        '8) Creazione descrizione settori.
        scrivi_file.WriteLine("SETTORI1")
        'Azzera il buffer
        For conta = 6 To 53
            buffer_app(conta) = &HFF
        Next

        riga_file = Format(1) & "$"
        ' All four sector descriptions share one line, with sector i's 12 characters starting at
        ' slot 6 + 12·i, so i = 2 uses slots 30–41. The buffer is cleared once, before the loop.
        For indice_tabella = 0 To 3
            'Descrizione
            If Not IsDBNull(tb_sic_settori.Rows(indice_tabella).Item("Descrizione")) Then
                For conta = 0 To 11 Step 1
                    If conta <= Len(tb_sic_settori.Rows(indice_tabella).Item("Descrizione")) - 1 Then
                        buffer_app(conta + 6 + (indice_tabella * 12)) = Asc(tb_sic_settori.Rows(indice_tabella).Item("Descrizione")(conta))
                    End If
                Next
            End If
        Next
        For conta = 6 To 53 Step 1
            Select Case conta
                ' Each group closes at the end of a 12-slot sector block.
                Case 17, 29, 41, 53
                    riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                Case Else
                    riga_file = riga_file & Format(buffer_app(conta)) & "^"
            End Select
        Next
        scrivi_file.WriteLine(riga_file)
        '-------------------

        '9) Creazione descrizione timer fonia
        scrivi_file.WriteLine("SETFON1")
        ' Defaults are 255 for Gsm_durata_mex_audio, Gsm_cicli_chiamata_audio and
        ' Tempo_uscita_settori, and 0 for the caller-ID bits. A value outside its limit (under 60,
        ' under 5, and at most 60) keeps the default.
        buffer_app(6) = &HFF
        buffer_app(7) = &HFF
        buffer_app(8) = &H0
        buffer_app(9) = &HFF

        riga_file = Format(1) & "$"

        If Not IsDBNull(tb_setup.Rows(0).Item("Gsm_durata_mex_audio")) Then
            If tb_setup.Rows(0).Item("Gsm_durata_mex_audio") < 60 Then
                buffer_app(6) = tb_setup.Rows(0).Item("Gsm_durata_mex_audio")
            End If
        End If

        If Not IsDBNull(tb_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")) Then
            If tb_setup.Rows(0).Item("Gsm_cicli_chiamata_audio") < 5 Then
                buffer_app(7) = tb_setup.Rows(0).Item("Gsm_cicli_chiamata_audio")
            End If
        End If

        ' Bits &H1 and &H2 of slot 8 come from Tipo_Id_chiamata of output rows 0 and 1
        ' respectively.
        If Not IsDBNull(tb_uscite_input.Rows(0).Item("Tipo_Id_chiamata")) Then
            If tb_uscite_input.Rows(0).Item("Tipo_Id_chiamata") = True Then buffer_app(8) = buffer_app(8) Or &H1
        End If

        If Not IsDBNull(tb_uscite_input.Rows(1).Item("Tipo_Id_chiamata")) Then
            If tb_uscite_input.Rows(1).Item("Tipo_Id_chiamata") = True Then buffer_app(8) = buffer_app(8) Or &H2
        End If

        If Not IsDBNull(tb_setup.Rows(0).Item("Tempo_uscita_settori")) Then
            If tb_setup.Rows(0).Item("Tempo_uscita_settori") <= 60 Then
                buffer_app(9) = tb_setup.Rows(0).Item("Tempo_uscita_settori")
            End If
        End If

        ' The write order differs from slot order: slots 6, 7 and 8, then Porta_lan, then slot 9,
        ' then the Bluetooth name.
        riga_file = riga_file & Format(buffer_app(6)) & "^" & "$" & Format(buffer_app(7)) & "^" & "$" & Format(buffer_app(8)) & "^" & "$"

        ' Porta_lan is written as its full number rather than as a byte, and 0 becomes 'NNN'.
        If tb_setup.Rows(0).Item("Porta_lan") <> 0 Then
            riga_file = riga_file & Format(tb_setup.Rows(0).Item("Porta_lan")) & "^" & "$"
        Else
            riga_file = riga_file & "NNN" & "^" & "$"
        End If

        riga_file = riga_file & Format(buffer_app(9)) & "^" & "$"

        If Not IsDBNull(tb_setup.Rows(0).Item("Nome_Blutooth")) Then
            ' The name is inserted as plain text, unlike the other fields, which are written as
            ' decimal character codes.
            riga_file = riga_file & tb_setup.Rows(0).Item("Nome_Blutooth") + "^" + "$"
        Else
            riga_file = riga_file & "NNN" & "^" & "$"
        End If

        scrivi_file.WriteLine(riga_file)
        '-------------------


        'Creazione descrizione GESTORI
        scrivi_file.WriteLine("GESTORI1")
        ' The GESTORI1 line puts the recharge number in slots 6–21 (16 characters) and the credit
        ' request message in 38–69 (32 characters); slots 22–37 stay 255. Groups close after slots
        ' 31 and 69, so the first group holds the number plus ten filler values.
        For conta = 6 To 69 Step 1
            buffer_app(conta) = &HFF
        Next

        riga_file = Format(1) & "$"
        ' With no matching operator row, the line is written with all 64 slots at 255.
        If tb_set_districara.Rows.Count > 0 Then
            If Not IsDBNull(tb_set_districara.Rows(0).Item("Numero_ric_credito")) Then
                For conta = 0 To 15 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Numero_ric_credito")) - 1 Then
                        buffer_app(conta + 6) = Asc(tb_set_districara.Rows(0).Item("Numero_ric_credito")(conta))
                    End If
                Next
            End If
            If Not IsDBNull(tb_set_districara.Rows(0).Item("Mex_richiesta_credito")) Then
                For conta = 0 To 31 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Mex_richiesta_credito")) - 1 Then
                        buffer_app(conta + 38) = Asc(tb_set_districara.Rows(0).Item("Mex_richiesta_credito")(conta))
                    End If
                Next
            End If
        End If

        For conta = 6 To 69 Step 1
            Select Case conta
                Case 31
                    riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"

                Case 69
                    riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"

                Case Else
                    riga_file = riga_file & Format(buffer_app(conta)) & "^"
            End Select
        Next
        scrivi_file.WriteLine(riga_file)


        'Creazione descrizione NADMI
        scrivi_file.WriteLine("NADMI1")
        ' NADMI1 holds four 16-character numbers at slots 6, 22, 38 and 54: Numero_Amministratore,
        ' then Numero_centro_mes1 to 3. Each number is its own group, closed after slots 21, 37,
        ' 53 and 69.
        For conta = 6 To 69 Step 1
            buffer_app(conta) = &HFF
        Next

        riga_file = Format(1) & "$"
        If tb_set_districara.Rows.Count > 0 Then
            If Not IsDBNull(tb_set_districara.Rows(0).Item("Numero_Amministratore")) Then
                For conta = 0 To 15 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Numero_Amministratore")) - 1 Then
                        buffer_app(conta + 6) = Asc(tb_set_districara.Rows(0).Item("Numero_Amministratore")(conta))
                    End If
                Next
            End If

            If Not IsDBNull(tb_set_districara.Rows(0).Item("Numero_centro_mes1")) Then
                For conta = 0 To 15 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Numero_centro_mes1")) - 1 Then
                        buffer_app(conta + 22) = Asc(tb_set_districara.Rows(0).Item("Numero_centro_mes1")(conta))
                    End If
                Next
            End If

            If Not IsDBNull(tb_set_districara.Rows(0).Item("Numero_centro_mes2")) Then
                For conta = 0 To 15 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Numero_centro_mes2")) - 1 Then
                        buffer_app(conta + 38) = Asc(tb_set_districara.Rows(0).Item("Numero_centro_mes2")(conta))
                    End If
                Next
            End If

            If Not IsDBNull(tb_set_districara.Rows(0).Item("Numero_centro_mes3")) Then
                For conta = 0 To 15 Step 1
                    If conta <= Len(tb_set_districara.Rows(0).Item("Numero_centro_mes3")) - 1 Then
                        buffer_app(conta + 54) = Asc(tb_set_districara.Rows(0).Item("Numero_centro_mes3")(conta))
                    End If
                Next
            End If

        End If
        For conta = 6 To 69 Step 1
            Select Case conta
                Case 21, 37, 53, 69
                    riga_file = riga_file & Format(buffer_app(conta)) & "^" + "$"
                Case Else
                    riga_file = riga_file & Format(buffer_app(conta)) & "^"
            End Select
        Next
        scrivi_file.WriteLine(riga_file)

        scrivi_file.WriteLine("MEXSERVICE20")
        ' Twenty service lines are written, so tb_azioni_gsm_input needs at least 20 rows.
        ' Messaggio takes up to 20 characters in slots 6–25, and the recipient mask goes in slot
        ' 26.
        For indice_tabella = 0 To 19 Step 1
            For conta = 6 To 27 Step 1
                buffer_app(conta) = &HFF
            Next

            riga_file = Format(indice_tabella + 1) & "$"

            If Not IsDBNull(tb_azioni_gsm_input.Rows(indice_tabella).Item("Messaggio")) Then
                For conta1 = 0 To 19 Step 1
                    If conta1 <= Len(tb_azioni_gsm_input.Rows(indice_tabella).Item("Messaggio")) - 1 Then
                        buffer_app(conta1 + 6) = Asc(tb_azioni_gsm_input.Rows(indice_tabella).Item("Messaggio")(conta1))
                    End If
                Next
            End If

            buffer_app(26) = &H0

            ' A Boolean True converts to -1, with all bits set, inside the And, so True And &H4
            ' gives &H4 and each TelN sets bit N−1. Example: Tel1 and Tel3 on gives 1 Or 4 = 5.
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel1") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel1") And &H1)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel2") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel2") And &H2)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel3") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel3") And &H4)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel4") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel4") And &H8)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel5") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel5") And &H10)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel6") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel6") And &H20)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel7") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel7") And &H40)
            If tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel8") = True Then buffer_app(26) = buffer_app(26) Or (tb_azioni_gsm_input.Rows(indice_tabella).Item("Tel8") And &H80)

            For conta = 6 To 26 Step 1

                Select Case conta
                    ' Groups close after the text (slot 25) and after the mask (slot 26).
                    Case 25, 26
                        riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                    Case Else
                        riga_file = riga_file & Format(buffer_app(conta)) & "^"
                End Select
            Next

            scrivi_file.WriteLine(riga_file)
            Aggiorna_Barra(Barra_parameter, 95, 98, indice_tabella, 19)

        Next

        'Scrive messaggi azioni su ingressi ed uscite.

        scrivi_file.WriteLine("MEXAZIONI10")
        ' Ten lines come from tabella_mex_azioni_interne, loaded above and not declared in this
        ' method, so the table stays set after the export. Messaggio goes in slots 6–20, Nome_Out
        ' in 21–35, Tipo in 36 and Periferica in 37; Tipo and Periferica must fit in a byte.
        For conta1 = 0 To 9 Step 1
            For conta2 = 6 To 37 Step 1
                buffer_app(conta2) = &HFF
            Next
            riga_file = Format(conta1 + 1) & "$"
            'Testo
            If Not IsDBNull(tabella_mex_azioni_interne.Rows(conta1).Item("Messaggio")) Then
                For conta3 = 0 To 14
                    If conta3 <= Len(tabella_mex_azioni_interne.Rows(conta1).Item("Messaggio")) - 1 Then
                        buffer_app(conta3 + 6) = Asc(tabella_mex_azioni_interne.Rows(conta1).Item("Messaggio")(conta3))
                    End If
                Next
            End If

            'Appendi nome uscita o ingresso
            If Not IsDBNull(tabella_mex_azioni_interne.Rows(conta1).Item("Nome_Out")) Then
                For conta3 = 0 To 14 Step 1
                    If conta3 <= Len(tabella_mex_azioni_interne.Rows(conta1).Item("Nome_Out")) - 1 Then
                        buffer_app(conta3 + 21) = Asc(tabella_mex_azioni_interne.Rows(conta1).Item("Nome_Out")(conta3))
                    End If
                Next
            End If

            'Tipo di messaggio ingresso o uscita
            buffer_app(36) = tabella_mex_azioni_interne.Rows(conta1).Item("Tipo")
            'Se è un ingresso indica anche quale informazione gestisce.
            buffer_app(37) = tabella_mex_azioni_interne.Rows(conta1).Item("Periferica")

            For conta = 6 To 37 Step 1
                Select Case conta
                    Case 20, 35, 36, 37
                        riga_file = riga_file & Format(buffer_app(conta)) & "^" & "$"
                    Case Else
                        riga_file = riga_file & Format(buffer_app(conta)) & "^"
                End Select
            Next

            scrivi_file.WriteLine(riga_file)
            Aggiorna_Barra(Barra_parameter, 98, 100, conta1, 9)
        Next
        ' Three trailer lines follow the last section: user, application and date. An empty text
        ' box is written as '--', so all three lines are always present.
        If Len(Utente_proget.Text) = 0 Then
            scrivi_file.WriteLine("--")
        Else
            scrivi_file.WriteLine(Utente_proget.Text)
        End If

        If Len(Applicazione_proget.Text) = 0 Then
            scrivi_file.WriteLine("--")
        Else
            scrivi_file.WriteLine(Applicazione_proget.Text)
        End If

        ' Today's date is stored in Data_proget first, so the file, the text box and the label
        ' below all show the same string, formatted by the current culture.
        Data_proget.Text = Date.Today

        scrivi_file.WriteLine(Data_proget.Text)

        ' Reaching this point means every section has been written. Close also releases the file.
        scrivi_file.Flush()
        scrivi_file.Close()

        ' Clearing modifica_database, hiding Panel_Progetto and updating the label happen only
        ' after a successful write; the error path skips them.
        modifica_database = False
        Panel_Progetto.Visible = False
        Label_progetto.Text = Utente_proget.Text & " - " & Applicazione_proget.Text & " " & Data_proget.Text

' Both the normal path and the error handler pass through here, so the progress bar is always
' hidden.
Fine:
        Barra_parameter.Visible = False

        Exit Sub
Errore:
        ' The error text is shown and the writer closed; the file keeps whatever lines were
        ' written before the error.
        MsgBox(Err.Description)
        If scrivi_file IsNot Nothing Then scrivi_file.Close()
        Resume Fine

    End Sub

#End Region

End Class
