' Imports a configuration text file chosen by the user into DatiDataSet and the database, after
' offering to save pending changes first. The file must begin with the line GSMCONTROL or
' GSMACCESS. After that comes a fixed sequence of sections, each headed by its name and a line
' count. Their "$"-separated fields are decoded by decodifica_file_ASC or decodifica_file_ORA and
' written into existing DataSet rows by position, or added as new Personale rows. A section
' missing at its expected place is skipped, and the same line is tried against the next section
' name. Personale and Orario_Accessi are saved as soon as they are parsed, the other tables at the
' end, and then the user grid, search combo and related views are rebound.
Imports System.IO


Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the whole import in one pass: two confirmations, a file dialog, section-by-section
    ''' parsing of the text file into DatiDataSet, saving through the table adapters and rebinding
    ''' the user controls. Every way out ends at the uscita label, so the reader is closed and the
    ''' progress bar hidden. That includes a "No" answer, a rejected file name, a normal finish and
    ''' any runtime error.
    ''' </summary>
    Private Sub Importa_file()
        ' Any runtime error from here on jumps to errore, whether from a failed conversion, a
        ' missing row index or a database call. Tables already pushed with Update before that
        ' point stay written. Edits that exist only in DatiDataSet are left unsaved.
        On Error GoTo errore
        Dim localRead As StreamReader
        Dim UltimaRiga As String
        Dim NumeroElementi, NumColonne As Integer
        Dim ElementiTrovati, TrovataMatricola, SbloccaImporta, TrovatoSensore As Boolean
        ' Staging table for the UTENTI section. User lines are parsed into it first and copied to
        ' Personale only after the whole section is read. The copy step is where "/" becomes null
        ' and profile indexes become profile keys.
        Dim Tabella_Personale As New DataTable
        Dim Nome_file, Riga_dati As String
        Dim pos, pos1, pos2, pos3, NumeroRighe As Integer
        Dim column As DataColumn
        Dim row, rowSetupIO As DataRow
        ' Bound further down to a separate copy of Gsm_Gestori read from the database; the GESTORI
        ' section searches it by recharge number.
        Dim DrvSrc As New BindingSource
        Dim RecIndex As Integer
        Dim Tab_gestori As DataTable
        Dim Drv_modifica As New BindingSource

        ' The project panel is hidden for the whole import, whatever the outcome.
        Panel_Progetto.Visible = False
        ' The flag marks pending edits, and the user may save them first. The import below
        ' rewrites rows of DatiDataSet and pushes them to the database.
        If modifica_database Then
            Dim msg As String
            Dim style As Integer
            Dim response As Integer
            ' Yes/No buttons with a question icon, and the second button (No) as the default, so
            ' pressing Enter does not save.
            style = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
            msg = "Attenzione !!!!! Vuoi Salvare le ultime modifiche ?"
            response = MsgBox(msg, style, "Decidi")

            Select Case response
                Case MsgBoxResult.No

                Case MsgBoxResult.Yes
                    ' Saving happens before the new file is chosen; answering No goes straight on
                    ' without saving anything.
                    Salva_Progetto_elabora()

            End Select
        End If
        Dim Labelmsg As String
        Dim Labelstyle As Integer
        ' Same style as the first prompt: No is the default, so Enter cancels the load.
        Labelstyle = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2
        Labelmsg = "Attenzione !!!!! Vuoi Caricare una nuova configurazione ?"
        Dim Labelresponse As Integer
        Labelresponse = MsgBox(Labelmsg, Labelstyle, "Decidi")

        Select Case Labelresponse
            Case MsgBoxResult.No
                ' No file has been opened yet, so uscita only hides the progress bar and returns.
                GoTo uscita
            Case MsgBoxResult.Yes


'''''''''''''''''''''''
                Open_File.FileName = ""
                ' The starting folder depends on PABX_GSM; for any other value the dialog keeps
                ' whatever InitialDirectory it already had.
                If PABX_GSM = "GSMACCESS" Then Open_File.InitialDirectory = "c:\swvimag\Domotecnico\Proget\Gsmaccess"
                If PABX_GSM = "GSMSIC" Then Open_File.InitialDirectory = "c:\swvimag\Domotecnico\Proget\Gsmcontrol"
                ' Only .txt files are listed, and just one can be picked.
                Open_File.Filter = "File dati (*.txt)|*.txt"
                Open_File.FilterIndex = 1
                Open_File.Multiselect = False

                Dim userClickedOK As Boolean = CBool(Open_File.ShowDialog)

                ' Process input if the user clicked OK.
                If InStr(Open_File.FileName, ".txt", CompareMethod.Text) = 0 Then
                    ' Taken when ".txt" appears nowhere in the chosen path, compared without
                    ' regard to case. So "A.TXT" passes, while the empty name left by Cancel does
                    ' not.
                    GoTo uscita

                End If
                ' The reader stays open through every section and is closed after parsing, or at
                ' uscita if something stops the import.
                localRead = New StreamReader(Open_File.FileName)

                'Read in lines from the file.

                Nome_file = Mid(Open_File.SafeFileName, 1, Len(Open_File.SafeFileName) - 4)

                ' The file name without its last four characters is split at the first "-". For
                ' "Client-Home.txt" the name is "Client-Home", InStr finds "-" at 7, so the user
                ' is "Client" and the application is "Home". A name like "A-B-C" gives "A" and
                ' "B-C".
                If InStr(Nome_file, "-") Then
                    Utente_proget.Text = Mid(Nome_file, 1, InStr(Nome_file, "-") - 1)
                    Applicazione_proget.Text = Mid(Nome_file, InStr(Nome_file, "-") + 1, Len(Nome_file) - InStr(Nome_file, "-"))

                Else
                    ' With no "-" the whole name becomes the user and the application is left
                    ' empty, which lets the trailer at the end of the file supply it.
                    Utente_proget.Text = Nome_file
                    Applicazione_proget.Text = ""
                End If
                ' This progress text stays until the trailer line or the incomplete-file message
                ' replaces it.
                Label_progetto.Text = "Elaborazione File " + Utente_proget.Text
                ' The first line is read here, so a file that is not compatible leaves the data
                ' as they are.
                Riga_dati = localRead.ReadLine
                ' Elimina_dati_database is called before any section is parsed. Whatever it does
                ' is already done even if parsing later stops with an error.
                If Riga_dati = "GSMCONTROL" Or Riga_dati = "GSMACCESS" Then Elimina_dati_database("Importa", Barra_parameter)

                ' The bar starts yellow at 50. Each section then calls Aggiorna_Barra with its own
                ' start and end values, in rising order through the file.
                ChangeProgBarColor(Barra_parameter, Form_Gsm.ProgressBarColor.Yellow)
                Barra_parameter.Value = 50
                Barra_parameter.Visible = True
                ' A fresh table read from the database rather than DatiDataSet.Gsm_Gestori.
                ' GESTORI finds a row index here and applies it to the DataSet table by position.
                DrvSrc.DataSource = Gsm_GestoriTableAdapter.GetData
                Tab_gestori = PersonaleTableAdapter.GetData
                Drv_modifica.DataSource = Tab_gestori

                ' Columns of the staging table. Interno_Gsm is a string so it can hold both the
                ' "/" marker and numbers that went through Val.
                column = New DataColumn
                column.DataType = System.Type.GetType("System.Int32")
                column.ColumnName = "ID_Personale"
                Tabella_Personale.Columns.Add(column)
                column = New DataColumn
                column.DataType = System.Type.GetType("System.String")
                column.ColumnName = "Intestazione"
                Tabella_Personale.Columns.Add(column)
                column = New DataColumn
                column.DataType = System.Type.GetType("System.String")
                column.ColumnName = "Telefono"
                Tabella_Personale.Columns.Add(column)
                column = New DataColumn
                column.DataType = System.Type.GetType("System.Boolean")
                column.ColumnName = "Amministratore"
                Tabella_Personale.Columns.Add(column)
                column = New DataColumn
                column.DataType = System.Type.GetType("System.Int32")
                column.ColumnName = "Orario_Accessi"
                Tabella_Personale.Columns.Add(column)
                column = New DataColumn
                column.DataType = System.Type.GetType("System.String")
                column.ColumnName = "Interno_Gsm"
                Tabella_Personale.Columns.Add(column)

                ' Row handle used by SETIN to set an input description found by key.
                Dim ingressi_imp As DatiDataSet.Sicurezza_IngressiRow
                Dim Setup_Ingressi As DatiDataSet.Gsm_IngressiRow
                Dim Setup_Ingressi_MEX As DatiDataSet.Gsm_IngressiRow

                ' byte_1 to byte_3 receive the three numeric fields of a PASSOUT line before they
                ' are combined.
                Dim result As Byte
                Dim byte_1 As Byte
                Dim byte_2 As Byte
                Dim byte_3 As Byte

                Dim Cmd, cmd_stringa_II, cmd_stringa_MI, cmd_stringa_Tel, cmd_string_settori, cmd_stringa_pass, cmd_stringa_setup, cmd_stringa_out As String
                Dim cmd_stringa_energy, cmd_stringa_sicurezza, cmd_stringa_timer, cmd_stringa_mex, cmd_stringa_rifiuta_chiamate, Descrizione As String
                Dim i, l, k, k1, k2, indice As Integer
                Dim progetto_incompleto, zone_presenti, energy_presente, trovataintittolazione, trovato_orario As Boolean
                Dim Tipo_allarme As String
                Dim valore_2, valore_3, valore, linea_num, linea_1, linea_2 As String
                Dim pos_part As Integer
                Dim Tab_orario As DataTable
                Dim DsrOra As DataRow
                Dim Tablesett As DataTable
                ' Snapshot of the access-time profiles, indexed by position. A profile number n
                ' from 0 to 4 picks Tab_orario.Rows(n) and its ID_Orario_Accessi, both for users
                ' and for sectors.
                Tab_orario = Orario_AccessiTableAdapter.GetData
                ' Repeats the header test. Any other first line skips all parsing and saving and
                ' ends at the incompatibility message.
                If Riga_dati = "GSMCONTROL" Or Riga_dati = "GSMACCESS" Then   ''verifica di istanza originale
                    ' Every section follows one layout: a header line made of the section name
                    ' followed by a line count, then the data lines with fields separated by "$".
                    ' The first field of each data line is split off before the decoded fields.
                    ' UTENTI keeps it and the other sections discard it.
                    cmd_stringa_II = "UTENTI"   'lettura elenco personale
                    Riga_dati = localRead.ReadLine
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "UTENTI" Then
                        trovataintittolazione = True
                        ' The count is whatever follows the name: "UTENTI3" yields 3. A bare
                        ' "UTENTI" leaves an empty string, Val gives 0 and the loop reads no
                        ' lines.
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        ' Each pass reads exactly one line, so the count must match the lines
                        ' present or the next header test lands on a data line.
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' Text before the first "$". A line with no "$" makes indice 0, so Mid
                            ' gets a length of -1 and raises an error that goes to errore.
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            rowSetupIO = Tabella_Personale.NewRow
                            ' ID_Personale is only a staging counter starting at 1; it is never
                            ' copied into Personale.
                            rowSetupIO.Item("ID_Personale") = k1 + 1
                            ' For users the leading field is kept as the GSM extension. Except for
                            ' the "/" marker, it passes through Val first, so "012" is stored as "12".
                            If linea_2 = "/" Then rowSetupIO.Item("Interno_Gsm") = linea_2 Else rowSetupIO.Item("Interno_Gsm") = Val(linea_2)

                            ' Field walking, used in every section: drop everything up to and
                            ' including the "$" just found, then locate the next one in what
                            ' remains. For "7$NAME$123$", indice starts at 2, linea_num becomes
                            ' "NAME$123$" and the new indice is 5. Len(Riga_dati) as the length
                            ' simply takes the rest of the string.
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' The decoder is handed the end position of the current field together
                            ' with the remaining text, and its return value is stored. The ASC
                            ' decoder is used for text fields, decodifica_file_ORA for numbers,
                            ' flags and times.
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            rowSetupIO.Item("Intestazione") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            ' Phone text from the third field; an empty result later keeps the
                            ' "Telefono" placeholder in the Personale row.
                            rowSetupIO.Item("Telefono") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' Administrator flag: a value of 255 leaves the column null, otherwise
                            ' bit 0 decides, so "3" gives True and "2" gives False.
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Not Val(linea_2) = 255 Then
                                If (CLng(Val(linea_2)) And 1) = 1 Then
                                    rowSetupIO.Item("Amministratore") = True
                                Else

                                    rowSetupIO.Item("Amministratore") = False
                                End If

                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' Only values below 5 are kept as a profile index into Tab_orario;
                            ' larger ones leave the column null and the user gets no profile. Val
                            ' of an empty or non-numeric field is 0, which selects the first
                            ' profile.
                            If Val(linea_2) < 5 Then

                                rowSetupIO.Item("Orario_Accessi") = Val(linea_2)
                            End If

                            Tabella_Personale.Rows.Add(rowSetupIO)
                            ' The bar runs from 0 to 40 across the user lines.
                            Aggiorna_Barra(Barra_parameter, 0, 40, k1, NumeroRighe)
                        Next
                        ' With no user lines nothing is copied or saved. trovataintittolazione is
                        ' still True, so the ORARIO header is read next as normal.
                        If Tabella_Personale.Rows.Count = 0 Then GoTo salto_utenti
                        For k = 0 To Tabella_Personale.Rows.Count - 1

                            ' Users are appended to Personale as new rows; nothing here matches
                            ' them against rows already present.
                            row = Me.DatiDataSet.Personale.NewRow
                            ' Placeholder phone text, kept when the staged phone is null or empty.
                            row.Item("Telefono") = "Telefono"

                            ' Null staged values leave the new Personale columns at their
                            ' defaults.
                            If Not IsDBNull(Tabella_Personale.Rows(k).Item("Intestazione")) Then row.Item("Intestazione") = Tabella_Personale.Rows(k).Item("Intestazione")
                            If Not IsDBNull(Tabella_Personale.Rows(k).Item("Telefono")) Then
                                If Not Tabella_Personale.Rows(k).Item("Telefono") = "" Then row.Item("Telefono") = Tabella_Personale.Rows(k).Item("Telefono")
                            End If

                            ' A 255 in the file left Amministratore null in staging, so the column
                            ' is not set here either.
                            If Not IsDBNull(Tabella_Personale.Rows(k).Item("Amministratore")) Then row.Item("Amministratore") = Tabella_Personale.Rows(k).Item("Amministratore")
                            ' The staged index becomes a key: a stored 2 picks the third row of
                            ' Tab_orario and writes its ID_Orario_Accessi.
                            If Not IsDBNull(Tabella_Personale.Rows(k).Item("Orario_Accessi")) Then row.Item("Orario_Accessi") = Tab_orario.Rows(Tabella_Personale.Rows(k).Item("Orario_Accessi")).Item("ID_Orario_Accessi")

                            '------------------------------------------------
                            'verifica il campo interno GSM per abilitare o meno un telefono e vedere se esite nella tabella del personale quell intestazione in questo caso lo aggiorna  verificare eventuali doppioni da trattare
                            If Not IsDBNull(Tabella_Personale.Rows(k).Item("Interno_Gsm")) Then
                                ' The "/" marker means no GSM extension and becomes a database
                                ' null.
                                If Tabella_Personale.Rows(k).Item("Interno_Gsm") = "/" Then
                                    row.Item("Interno_Gsm") = DBNull.Value
                                Else
                                    ' Other values were already passed through Val, so a file
                                    ' field "012" arrives here as "12".
                                    row.Item("Interno_Gsm") = Tabella_Personale.Rows(k).Item("Interno_Gsm")
                                End If

                            End If

                            Me.DatiDataSet.Personale.Rows.Add(row)

                            Aggiorna_Barra(Barra_parameter, 40, 60, k, Tabella_Personale.Rows.Count)
                        Next

                        ' Validate and EndEdit commit any edit still open in the bound controls
                        ' before the update.
                        Me.Validate()
                        Utenti_Gsm_BindingSource.EndEdit()

                        ' Users are written to the database now rather than with the other tables
                        ' at the end. NSMS and NFON below resolve GSM extensions with a database
                        ' query, so those rows must already exist.
                        Me.PersonaleTableAdapter.Update(Me.DatiDataSet.Personale)

                        ' The refill makes DatiDataSet.Personale match the rows as stored,
                        ' including any values the database assigned on insert.
                        Me.PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)
                    Else
                        trovataintittolazione = False
                    End If
' Reached either after the users are saved or directly when the user list is empty.
salto_utenti:
                    cmd_stringa_II = "ORARIO"
                    ' Section chaining, repeated for every section: a new line is read only if the
                    ' previous section was found. If that section was missing, its flag is False
                    ' and the line that failed to match is tested against this section's name
                    ' instead. Sections may be absent, but those present must follow the order
                    ' UTENTI, ORARIO, SETIN, MEX-FON, NSMS, NFON, SETOUT, TIPOTAST, AZIONITAST,
                    ' PROFILOSETTORI, PASSOUT, SETTORI, SETFON, GESTORI, MEXSERVICE, MEXAZIONI.
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Matching compares only the leading characters, so "ORARIO5" matches and the
                    ' remainder is the count.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "ORARIO" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        ' Profiles overwrite existing Orario_Accessi rows by position. The table
                        ' must already hold at least as many rows as the count, or Rows(k1) raises
                        ' an error; the same holds for every section that writes by position.
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)

                            ' The first four profiles are named "Profilo1" to "Profilo4", since
                            ' Format(k1 + 1) gives "1" to "4". Any further row is labelled
                            ' "Disabilitato". The first field of the line is not used.
                            If k1 < 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Etichetta") = "Profilo" + Format(k1 + 1)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Etichetta") = "Disabilitato"
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' From here 28 time fields follow in fixed order, four per day from
                            ' Monday to Sunday: entrata, pausa, rientro, uscita.
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' An entry time needs at least four characters. "08:30" passes, and
                            ' CDate turns it into a Date carrying that time of day. Shorter text
                            ' stores null, and "00:00" is kept as midnight.
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' A break time also needs four characters, but here "00:00" is treated
                            ' as no break and stored as null.
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' The return time follows the break rule: "00:00" or short text gives
                            ' null.
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' The exit time follows the entry rule: "00:00" is stored, short text
                            ' becomes null.
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Lunedi_uscita") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' Tuesday through Sunday repeat the Monday pattern exactly, with only
                            ' the column names changing. The column order here must match the
                            ' field order in the file line.
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Martedi_uscita") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Mercoledi_uscita") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Giovedi_uscita") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Venerdi_uscita") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Sabato_uscita") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_entrata") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_entrata") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_pausa") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_pausa") = DBNull.Value
                            End If

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 And linea_2 <> "00:00" Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_rientro") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_rientro") = DBNull.Value
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Len(linea_2) >= 4 Then
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_uscita") = CDate(linea_2)
                            Else
                                Me.DatiDataSet.Orario_Accessi.Rows(k1).Item("Domenica_uscita") = DBNull.Value
                            End If

                            ' The bar moves from 60 to 70 using a fixed total of 4 rather than the
                            ' line count.
                            Aggiorna_Barra(Barra_parameter, 60, 70, k1, 4)
                        Next
                        ' The profiles are written and reloaded at once. The code above sets only
                        ' labels and times, so the IDs already taken into Tab_orario still match.
                        Orari_Accessi_BindingSource.EndEdit()
                        Me.Validate()
                        Me.Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)
                        Me.Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)
                    Else
                        trovataintittolazione = False
                    End If
                    ' Read again after the users were written. Its row count decides whether NSMS
                    ' and NFON lines are parsed.
                    tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
                    cmd_stringa_II = "SETIN"

                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "SETIN" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        ' One line per input, written to Gsm_Ingressi row k1; these rows are saved
                        ' only in the final block.
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' The input description text, the second field of the line.
                            linea_2 = decodifica_file_ASC(indice, linea_num)

                            ' The query maps input number k1 + 1 to a key of Sicurezza_Ingressi,
                            ' and when it returns Nothing the description is dropped.
                            ' FindByID_Ingressi then looks that key up in the DataSet table, so
                            ' the row must already be loaded there.
                            If Not IsNothing(Sicurezza_IngressiTableAdapter.Restituisce_id_ingresso(k1 + 1)) Then
                                ingressi_imp = Me.DatiDataSet.Sicurezza_Ingressi.FindByID_Ingressi(Sicurezza_IngressiTableAdapter.Restituisce_id_ingresso(k1 + 1))

                                ingressi_imp.Descrizione = linea_2

                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            ' First flags value. As in every numeric field of the file, 255 leaves
                            ' the whole group of columns it controls untouched.
                            linea_2 = decodifica_file_ORA(indice, linea_num)

                            If Not Val(linea_2) = 255 Then
                                If (CLng(Val(linea_2)) And 1) = 1 Then
                                    ' Bit 1 sets Abilita_mex_on and bit 2 sets Abilita_mex_off;
                                    ' each clear bit writes False.
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Abilita_mex_on") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Abilita_mex_on") = False
                                End If

                                If (CLng(Val(linea_2)) And 2) = 2 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Abilita_mex_off") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Abilita_mex_off") = False
                                End If

                                ' Input type: bit 4 wins over bit 8, so 12 gives "Bilanciato", 8
                                ' alone gives "Analogico" and neither gives "Commutato". Example:
                                ' 37 (32 + 4 + 1) sets Abilita_mex_on, "Bilanciato" and
                                ' Invio_Out1, and writes False to the other flags.
                                If (CLng(Val(linea_2)) And 4) = 4 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Ingresso_tipo") = "Bilanciato"
                                Else
                                    If (CLng(Val(linea_2)) And 8) = 8 Then
                                        Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Ingresso_tipo") = "Analogico"
                                    Else
                                        Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Ingresso_tipo") = "Commutato"
                                    End If
                                End If

                                ' Bits 16, 32, 64 and 128 set Invio_Out2, Invio_Out1, Invio_fonia
                                ' and Invio_Mex, in that order.
                                If (CLng(Val(linea_2)) And 16) = 16 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Out2") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Out2") = False
                                End If

                                If (CLng(Val(linea_2)) And 32) = 32 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Out1") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Out1") = False
                                End If

                                If (CLng(Val(linea_2)) And 64) = 64 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_fonia") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_fonia") = False
                                End If
                                If (CLng(Val(linea_2)) And 128) = 128 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Mex") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Invio_Mex") = False
                                End If


                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)

                            If Not Val(linea_2) = 255 Then

                                ' The second value packs two things. The top three bits (mask 224)
                                ' shifted right by 5 give Preallarme from 0 to 7, and the low bits
                                ' give sector membership. Example: 179 gives (179 And 224) = 160,
                                ' shifted to 5. Bits 1 and 2 set Settore1 and Settore2, bit 16 is
                                ' set, and bits 4 and 8 are clear.
                                Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Preallarme") = (CLng(Val(linea_2)) And 224) >> 5
                                If (CLng(Val(linea_2)) And 1) = 1 Then

                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore1") = True
                                Else

                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore1") = False
                                End If

                                If (CLng(Val(linea_2)) And 2) = 2 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore2") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore2") = False
                                End If

                                If (CLng(Val(linea_2)) And 4) = 4 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore3") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore3") = False
                                End If
                                If (CLng(Val(linea_2)) And 8) = 8 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore4") = True
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Settore4") = False
                                End If

                                ' This bit is inverted: set means Escluso is False, clear means
                                ' True, so the 179 example leaves the input included.
                                If (CLng(Val(linea_2)) And 16) = 16 Then
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Escluso") = False
                                Else
                                    Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Escluso") = True
                                End If


                            End If
                            ' The bar moves from 70 to 80 with a fixed total of 7.
                            Aggiorna_Barra(Barra_parameter, 70, 80, k1, 7)
                        Next
                    Else
                        trovataintittolazione = False
                    End If ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                    cmd_stringa_II = "MEX-FON"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "MEX-FON" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        ' Each line fills row k1 of Gsm_Ingressi with four text fields in the
                        ' order Mex_On, Mex_Off, Fonia_On, Fonia_Off; the leading field is
                        ' ignored.
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Mex_On") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Mex_Off") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Fonia_On") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Fonia_Off") = linea_2

                            ' The bar moves from 80 to 85 with a fixed total of 7.
                            Aggiorna_Barra(Barra_parameter, 80, 85, k1, 7)

                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    ''''''''''''''''''''''''''''''

                    cmd_stringa_II = "NSMS"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Per input, up to eight recipients given as GSM extensions, each resolved
                    ' through Personale and stored in Sms1 to Sms8.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "NSMS" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0

                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            ' The line is always read so the reader stays in step with the file.
                            ' It is parsed only when at least one GSM user exists; otherwise the
                            ' Sms columns keep their current values.
                            If tabella_utenti.Rows.Count > 0 Then
                                linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = Mid(Riga_dati, 1, indice - 1)
                                ' Eight fields map to Sms1 to Sms8 in order; the leading field is
                                ' skipped.
                                For k2 = 0 To 7

                                    pos_part = indice + 1
                                    linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                    indice = InStr(linea_num, "$")
                                    linea_2 = decodifica_file_ORA(indice, linea_num)
                                    ' "NNN" marks an empty slot, and numbers of 1000 or more are
                                    ' skipped as well; both leave the slot unchanged.
                                    If Not linea_2 = "NNN" Then
                                        If Val(linea_2) < 1000 Then
                                            ' The query runs against the database, which is why
                                            ' users were saved first. An extension that matches
                                            ' nothing leaves the slot unchanged; otherwise the
                                            ' query's result is stored.
                                            If Not IsNothing(PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(Val(linea_2))) Then
                                                Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Sms" & (k2 + 1).ToString) = PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(Val(linea_2))
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    ''''''''''''''''''''''''''

                    cmd_stringa_II = "NFON"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Same layout and rules as NSMS: the eight extensions per input are resolved
                    ' the same way and fill Tel1 to Tel8.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "NFON" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0

                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            If tabella_utenti.Rows.Count > 0 Then
                                linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = Mid(Riga_dati, 1, indice - 1)
                                For k2 = 0 To 7

                                    pos_part = indice + 1
                                    linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                    indice = InStr(linea_num, "$")
                                    linea_2 = decodifica_file_ORA(indice, linea_num)
                                    If Not linea_2 = "NNN" Then
                                        If Val(linea_2) < 1000 Then
                                            If Not IsNothing(PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(Val(linea_2))) Then
                                                Me.DatiDataSet.Gsm_Ingressi.Rows(k1).Item("Tel" & (k2 + 1).ToString) = PersonaleTableAdapter.Restituisce_ID_Personale_da_Int_GSM(Val(linea_2))
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    cmd_stringa_II = "SETOUT"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Per output: command text, output name and a timer value, written to
                    ' Gsm_Uscite row k1.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "SETOUT" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            ' Mex_Comando comes from the first decoded text field and Nome_Uscita
                            ' from the second.
                            Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Mex_Comando") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Nome_Uscita") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")

                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' 255 leaves timer and type unchanged. Otherwise the number is stored
                            ' as Timer and also picks the type: 0 is "Commutata", 1 "Impulsivo",
                            ' 250 "Settori", and anything else "Timer". For example, 30 stores 30
                            ' with type "Timer".
                            If Not Val(linea_2) = 255 Then

                                Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Timer") = Val(linea_2)
                                Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Uscita_tipo") = "Timer"
                                If Val(linea_2) = 0 Then Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Uscita_tipo") = "Commutata"
                                If Val(linea_2) = 1 Then Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Uscita_tipo") = "Impulsivo"
                                If Val(linea_2) = 250 Then Me.DatiDataSet.Gsm_Uscite.Rows(k1).Item("Uscita_tipo") = "Settori"
                            End If

                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    ''''''''''''''''''''''''''''''''''''''
                    cmd_stringa_II = "TIPOTAST"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Only one data line follows, whatever count the header gives. It holds eight
                    ' values for TipoTastiera1 to TipoTastiera8 of the single Setup row.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "TIPOTAST" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        linea_2 = ""
                        Riga_dati = localRead.ReadLine
                        linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = Mid(Riga_dati, 1, indice - 1)
                        For k2 = 0 To 7
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' Val turns each field into a number; text it cannot read becomes 0.
                            Me.DatiDataSet.Setup.Rows(0).Item("TipoTastiera" & (k2 + 1).ToString) = Val(linea_2)
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    '''''''''''''''''''
                    cmd_stringa_II = "AZIONITAST"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' One data line with four values for Azione_CodPass1 to Azione_CodPass4 in
                    ' Setup row 0, again ignoring the header count.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "AZIONITAST" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        linea_2 = ""
                        Riga_dati = localRead.ReadLine
                        linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = Mid(Riga_dati, 1, indice - 1)
                        For k2 = 0 To 3
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            Me.DatiDataSet.Setup.Rows(0).Item("Azione_CodPass" & (k2 + 1).ToString) = Val(linea_2)
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    cmd_stringa_II = "PROFILOSETTORI"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' One data line holding a profile number for each of the four sectors,
                    ' Sicurezza_Settori rows 0 to 3.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "PROFILOSETTORI" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        linea_2 = ""
                        Riga_dati = localRead.ReadLine
                        linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = Mid(Riga_dati, 1, indice - 1)
                        For k2 = 0 To 3
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            ' Numbers 0 to 4 pick that row of Tab_orario, so 2 assigns the third
                            ' profile's ID. Any other number, such as 7, assigns the value
                            ' returned by Max_ID_Orario_Accessi. Text that Val cannot read counts
                            ' as 0.
                            If Val(linea_2) >= 0 And Val(linea_2) <= 4 Then

                                Me.DatiDataSet.Sicurezza_Settori.Rows(k2).Item("Profilo") = Tab_orario.Rows(Val(linea_2)).Item("ID_Orario_Accessi")

                            Else
                                ' Max_ID_Orario_Accessi is a database query, run once for each
                                ' out-of-range sector.
                                Me.DatiDataSet.Sicurezza_Settori.Rows(k2).Item("Profilo") = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi

                            End If
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    cmd_stringa_II = "PASSOUT"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' One line per password: three numbers combined into one value, or "NNN" in
                    ' the first of them to clear Password(k1 + 1).
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "PASSOUT" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Not linea_2 = "NNN" Then
                                ' The text is converted to Byte on assignment, so each part must
                                ' lie between 0 and 255. A larger value raises an overflow that
                                ' goes to errore.
                                byte_1 = Format(linea_2)
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ORA(indice, linea_num)
                                byte_2 = Format(linea_2)
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ORA(indice, linea_num)
                                byte_3 = Format(linea_2)

                                ' The parts are combined most significant first: 1, 2, 3 gives
                                ' 1*65536 + 2*256 + 3 = 66051, stored as the text "66051".
                                Me.DatiDataSet.Setup.Rows(0).Item("Password" & Format(k1 + 1)) = Format(byte_1 * 65536 + byte_2 * 256 + byte_3)
                            Else
                                ' A cleared password sets the column to null, and the other two
                                ' fields of the line are not read.
                                Me.DatiDataSet.Setup.Rows(0).Item("Password" & Format(k1 + 1)) = DBNull.Value
                            End If
                        Next
                    Else
                        trovataintittolazione = False
                    End If

                    '''''''''''''''''''''''
                    cmd_stringa_II = "SETTORI"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Each line carries four descriptions for Sicurezza_Settori rows 0 to 3; with
                    ' a count above 1, each further line writes the same four rows again.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "SETTORI" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            ' Row indexes are fixed: the first field goes to row 0 and the fourth
                            ' to row 3.
                            Me.DatiDataSet.Sicurezza_Settori.Rows(0).Item("Descrizione") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Sicurezza_Settori.Rows(1).Item("Descrizione") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Sicurezza_Settori.Rows(2).Item("Descrizione") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Sicurezza_Settori.Rows(3).Item("Descrizione") = linea_2

                        Next
                    Else
                        trovataintittolazione = False
                    End If

                    cmd_stringa_II = "SETFON"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' One data line of general settings, mostly for the Setup row; the 255 rule
                    ' applies to its numeric fields.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "SETFON" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        linea_2 = ""
                        Riga_dati = localRead.ReadLine


                        linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = Mid(Riga_dati, 1, indice - 1)
                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)
                        ' Values of 255 leave the setting as it is; anything else is stored as a
                        ' number.
                        If Not Val(linea_2) = 255 Then

                            Me.DatiDataSet.Setup.Rows(0).Item("Gsm_durata_mex_audio") = Val(linea_2)
                        End If
                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)
                        If Not Val(linea_2) = 255 Then

                            Me.DatiDataSet.Setup.Rows(0).Item("Gsm_cicli_chiamata_audio") = Val(linea_2)
                        End If
                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)
                        ' Bits 1 and 2 set Tipo_Id_chiamata on the first and second Gsm_Uscite
                        ' rows.
                        If Not Val(linea_2) = 255 Then
                            If (CLng(Val(linea_2)) And 1) = 1 Then
                                Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Tipo_Id_chiamata") = True
                            Else
                                Me.DatiDataSet.Gsm_Uscite.Rows(0).Item("Tipo_Id_chiamata") = False
                            End If
                            If (CLng(Val(linea_2)) And 2) = 2 Then
                                Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Tipo_Id_chiamata") = True
                            Else
                                Me.DatiDataSet.Gsm_Uscite.Rows(1).Item("Tipo_Id_chiamata") = False
                            End If
                        End If
                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)
                        ' Porta_lan takes the number, or 747 when the field is "NNN".
                        If Not linea_2 = "NNN" Then
                            Me.DatiDataSet.Setup.Rows(0).Item("Porta_lan") = Val(linea_2)
                        Else
                            Me.DatiDataSet.Setup.Rows(0).Item("Porta_lan") = 747
                        End If

                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)

                        ' Tempo_uscita_settori follows the 255 rule.
                        If Not Val(linea_2) = 255 Then

                            Me.DatiDataSet.Setup.Rows(0).Item("Tempo_uscita_settori") = Val(linea_2)
                        End If
                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ORA(indice, linea_num)
                        ' The name is written only for non-empty text other than "NNN"; otherwise
                        ' the current value stays.
                        If Not linea_2 = "NNN" And Len(linea_2) > 0 Then
                            Me.DatiDataSet.Setup.Rows(0).Item("Nome_Blutooth") = linea_2
                        End If

                    Else
                        trovataintittolazione = False
                    End If
                    '''''''''''''''''''''
                    cmd_stringa_II = "GESTORI"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' One data line: the recharge number and request message for a provider. Only
                    ' a provider already in the database, matched by that number, is updated.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "GESTORI" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        linea_2 = ""
                        Riga_dati = localRead.ReadLine
                        linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = Mid(Riga_dati, 1, indice - 1)

                        pos_part = indice + 1
                        linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                        indice = InStr(linea_num, "$")
                        linea_2 = decodifica_file_ASC(indice, linea_num)

                        ' Find returns the position of the first row in the database copy whose
                        ' Numero_ric_credito equals the text, or -1. That position is then used on
                        ' DatiDataSet.Gsm_Gestori, so both tables must list providers in the same
                        ' order.
                        RecIndex = DrvSrc.Find("Numero_ric_credito", linea_2)
                        If RecIndex > -1 Then
                            Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Numero_ric_credito") = linea_2
                            ' The matched provider becomes the one referenced by Setup.
                            Me.DatiDataSet.Setup.Rows(0).Item("Gestore") = Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("ID_Gestore")

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Mex_richiesta_credito") = linea_2
                            cmd_stringa_II = "NADMI"

                            ' The flag was set just above, so the NADMI header line is always read
                            ' here.
                            If trovataintittolazione Then
                                Riga_dati = localRead.ReadLine
                            End If
                            ' NADMI belongs to the matched provider: one line with
                            ' Numero_Amministratore and Numero_centro_mes1 to 3. If the line is
                            ' not NADMI it is still consumed, and MEXSERVICE is tested on the line
                            ' after it.
                            If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "NADMI" Then
                                NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                                indice = 0
                                linea_2 = ""
                                Riga_dati = localRead.ReadLine
                                linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = Mid(Riga_dati, 1, indice - 1)
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ASC(indice, linea_num)
                                ' The administrator number comes first, then the three
                                ' Numero_centro_mes columns in order.
                                Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Numero_Amministratore") = linea_2
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ASC(indice, linea_num)

                                Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Numero_centro_mes1") = linea_2
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ASC(indice, linea_num)
                                Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Numero_centro_mes2") = linea_2
                                pos_part = indice + 1
                                linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                                indice = InStr(linea_num, "$")
                                linea_2 = decodifica_file_ASC(indice, linea_num)
                                Me.DatiDataSet.Gsm_Gestori.Rows(RecIndex).Item("Numero_centro_mes3") = linea_2

                            End If
                        Else
                            ' No provider matched: the NADMI header and its data line are read and
                            ' dropped. The flag stays True, so MEXSERVICE is read next.
                            Riga_dati = localRead.ReadLine
                            Riga_dati = localRead.ReadLine
                        End If
                    Else
                        ' Without a GESTORI header, the unmatched line and the next one are passed
                        ' over. The line read last is the one tested for MEXSERVICE.
                        Riga_dati = localRead.ReadLine
                        Riga_dati = localRead.ReadLine
                        trovataintittolazione = False
                    End If 'end if errore richieste telefoniche
                    ''''''''''''''''''''''''
                    cmd_stringa_II = "MEXSERVICE"
                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Per action: a message text and a flags value whose bits 1 to 128 set Tel1 to
                    ' Tel8 of Azioni_Gsm row k1.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "MEXSERVICE" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0

                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            ' Messages go to Azioni_Gsm by position, so the table must already
                            ' hold at least the counted rows.
                            Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Messaggio") = linea_2
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)

                            ' For example, 5 sets Tel1 and Tel3 and writes False to the other six;
                            ' 255 leaves all eight as they are.
                            If Not Val(linea_2) = 255 Then
                                If (CLng(Val(linea_2)) And 1) = 1 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel1") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel1") = False
                                End If

                                If (CLng(Val(linea_2)) And 2) = 2 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel2") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel2") = False
                                End If

                                If (CLng(Val(linea_2)) And 4) = 4 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel3") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel3") = False
                                End If

                                If (CLng(Val(linea_2)) And 8) = 8 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel4") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel4") = False
                                End If

                                If (CLng(Val(linea_2)) And 16) = 16 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel5") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel5") = False
                                End If

                                If (CLng(Val(linea_2)) And 32) = 32 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel6") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel6") = False
                                End If

                                If (CLng(Val(linea_2)) And 64) = 64 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel7") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel7") = False
                                End If

                                If (CLng(Val(linea_2)) And 128) = 128 Then
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel8") = True
                                Else
                                    Me.DatiDataSet.Azioni_Gsm.Rows(k1).Item("Tel8") = False
                                End If
                            End If
                            ' The bar moves from 85 to 100 over the real line count.
                            Aggiorna_Barra(Barra_parameter, 85, 100, k1, NumeroRighe)
                        Next
                    Else
                        trovataintittolazione = False
                    End If
                    ''''''''''''''''''''''''
                    cmd_stringa_II = "MEXAZIONI"

                    If trovataintittolazione Then
                        Riga_dati = localRead.ReadLine
                    End If
                    ' Per internal action: message, output name, then the Tipo and Periferica
                    ' numbers, each number skipped when it is 255.
                    If Mid(Riga_dati, 1, Len(cmd_stringa_II)) = "MEXAZIONI" Then
                        trovataintittolazione = True
                        NumeroRighe = Val(Mid(Riga_dati, Len(cmd_stringa_II) + 1, Len(Riga_dati) - Len(cmd_stringa_II)))
                        indice = 0
                        For k1 = 0 To NumeroRighe - 1
                            linea_2 = ""
                            Riga_dati = localRead.ReadLine
                            linea_num = Mid(Riga_dati, 1, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = Mid(Riga_dati, 1, indice - 1)
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)

                            ' Written to Azioni_Gsm_Interne by position, like the other per-row
                            ' sections.
                            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(k1).Item("Messaggio") = linea_2


                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ASC(indice, linea_num)
                            Me.DatiDataSet.Azioni_Gsm_Interne.Rows(k1).Item("Nome_Out") = linea_2

                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)

                            If Not Val(linea_2) = 255 Then
                                Me.DatiDataSet.Azioni_Gsm_Interne.Rows(k1).Item("Tipo") = Val(linea_2)
                            End If
                            pos_part = indice + 1
                            linea_num = Mid(linea_num, pos_part, Len(Riga_dati))
                            indice = InStr(linea_num, "$")
                            linea_2 = decodifica_file_ORA(indice, linea_num)
                            If Not Val(linea_2) = 255 Then
                                Me.DatiDataSet.Azioni_Gsm_Interne.Rows(k1).Item("Periferica") = Val(linea_2)
                            End If

                            ' This is the last section; its bar range is 95 to 100.
                            Aggiorna_Barra(Barra_parameter, 95, 100, k1, NumeroRighe)
                        Next
                    Else
                        trovataintittolazione = False
                    End If

                    '''''''''''''''''''''''
                    If trovataintittolazione Then
                        ' The trailer is read only when MEXAZIONI, the last section, was found. It
                        ' has four lines: user, application, date, and one more line that is read
                        ' and not used.
                        Data_proget.Text = ""
                        Riga_dati = localRead.ReadLine
                        ' The trailer's user and application only fill what the file name left
                        ' empty, so a name like "Client-Home.txt" takes precedence over the
                        ' trailer.
                        If Len(Utente_proget.Text) = 0 Then Utente_proget.Text = Riga_dati
                        Riga_dati = localRead.ReadLine
                        If Len(Applicazione_proget.Text) = 0 Then Applicazione_proget.Text = Riga_dati
                        Riga_dati = localRead.ReadLine
                        ' The date line is shown as read, without conversion.
                        Data_proget.Text = Riga_dati

                        Riga_dati = localRead.ReadLine

                        ' For example "Client - Home" followed by a space and the date line.
                        Label_progetto.Text = Utente_proget.Text + " - " + Applicazione_proget.Text + " " + Data_proget.Text
                    Else
                        ' The sections that were found are still saved below even when the file
                        ' ends early.
                        Label_progetto.Text = "File non completo"
                    End If

                    ' Parsing is finished; the reader is closed before the database work.
                    localRead.Close()
                    ' The remaining tables are written in one block: each binding source commits
                    ' its edit, Update sends the changed rows, and Fill reloads them. Personale
                    ' and Orario_Accessi were already saved inside their sections.
                    Me.Validate()
                    Gsm_Ingressi_BindingSource.EndEdit()
                    Me.Gsm_IngressiTableAdapter.Update(Me.DatiDataSet.Gsm_Ingressi)
                    Me.Gsm_IngressiTableAdapter.Fill(Me.DatiDataSet.Gsm_Ingressi)

                    ' Gsm_Uscite carries SETOUT and the call-identification flags from SETFON.
                    ' Setup carries TIPOTAST, AZIONITAST, PASSOUT, SETFON and the provider chosen
                    ' in GESTORI.
                    Gsm_Out_BindingSource.EndEdit()
                    Me.Gsm_UsciteTableAdapter.Update(Me.DatiDataSet.Gsm_Uscite)
                    Me.Gsm_UsciteTableAdapter.Fill(Me.DatiDataSet.Gsm_Uscite)
                    SetUpBindingSource.EndEdit()
                    Me.SetupTableAdapter.Update(Me.DatiDataSet.Setup)
                    Me.SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

                    Gestori_BindingSource.EndEdit()
                    ' Gsm_Gestori holds the numbers and message written from GESTORI and NADMI.
                    Me.Gsm_GestoriTableAdapter.Update(Me.DatiDataSet.Gsm_Gestori)
                    Me.Gsm_GestoriTableAdapter.Fill(Me.DatiDataSet.Gsm_Gestori)
                    Azioni_Gsm_BindingSource.EndEdit()
                    ' Azioni_Gsm holds the MEXSERVICE data and Azioni_Gsm_Interne the MEXAZIONI
                    ' data.
                    Me.Azioni_GsmTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm)
                    Me.Azioni_GsmTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm)

                    ' Sicurezza_Ingressi holds the descriptions set in SETIN; Sicurezza_Settori
                    ' holds the profiles and descriptions from PROFILOSETTORI and SETTORI.
                    Sicurezza_Ingressi_BindingSource.EndEdit()
                    Me.Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
                    Me.Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
                    Sicurezza_Settori_BindingSource.EndEdit()
                    Me.Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
                    Me.Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
                    Azioni_Gsm_Interne_BindingSource.EndEdit()
                    Me.Azioni_Gsm_InterneTableAdapter.Update(Me.DatiDataSet.Azioni_Gsm_Interne)
                    Me.Azioni_Gsm_InterneTableAdapter.Fill(Me.DatiDataSet.Azioni_Gsm_Interne)

                    ' The grid's change handlers are detached while its data source is replaced,
                    ' so rebinding does not trigger them, and attached again afterwards.
                    RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                    RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
                    ' The GSM user list is read again so the grid shows the imported users.
                    tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy
                    Utenti.DataSource = tabella_utenti
                    Data_Utenti.DataSource = Utenti
                    AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                    AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged
                    ' The search combo is cleared and rebuilt over the new user table, with its
                    ' selection handler detached around the change in the same way.
                    RemoveHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
                    Telefono_Ricerca.Text = ""
                    Telefono_Ricerca.Items.Clear()
                    Telefono_Ricerca.LoadingType = CType(1, MTGCComboBox.CaricamentoCombo)
                    ' Columns offered by the combo, with ID_Personale used as the value.
                    Telefono_Ricerca.SourceDataString = New String() {"Telefono", "Intestazione", "ID_Personale"}
                    Telefono_Ricerca.SourceDataTable = tabella_utenti
                    Telefono_Ricerca.ValueMember = "ID_Personale"
                    ' The combo starts with nothing selected.
                    Telefono_Ricerca.SelectedIndex = -1
                    AddHandler Telefono_Ricerca.SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
                    ' These calls run after every table has been refilled, so they see the
                    ' imported data. Orario_accessi needs a selected item, because its Col2 is
                    ' passed as the first argument.
                    Load_IN_OUT()
                    Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "Load")

                    ' The sector tab is bound to a fresh query result.
                    Sicurezza_settori_tab.DataSource = Sicurezza_SettoriTableAdapter.ListaSettoriAkitaGetDataBy

                Else
                    ' The first line was neither GSMCONTROL nor GSMACCESS; nothing was parsed or
                    ' saved.
                    MsgBox("Il file non è Compatibile")

                End If

        End Select


' Common exit, reached after a refusal, a rejected file name, a normal finish or any error.
uscita:
        ' The reader is Nothing when no file was opened. After a normal import it was already
        ' closed, and a second Close on a StreamReader has no further effect.
        If localRead IsNot Nothing Then localRead.Close()
        ' The progress bar is hidden in every case.
        Barra_parameter.Visible = False
        Exit Sub
errore:
        ' Shows the runtime error text; Resume then clears the error and continues at uscita.
        MsgBox(Err.Description)
        Resume uscita
    End Sub

End Class
