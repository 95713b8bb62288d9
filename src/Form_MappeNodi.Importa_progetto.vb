Imports System
Imports System.ComponentModel
Imports System.IO
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a project text file into the dataset tables, one section at a time. The layout is
    ''' strictly positional. After the DOMOCONTROL line come the NODI, ORARIO, SCENARI, SINOTTICO,
    ''' INGRESSI-SIC, SETTORI-SIC and SET-WEB headers in that order, then the footer lines. A header
    ''' line is read even when it does not match, so a missing section uses up the next section's
    ''' header and every section after it is skipped. Any runtime error jumps to err_Importa_file,
    ''' which shows the message and leaves through the common exit. A malformed line or a failed
    ''' date conversion counts as such an error.
    ''' </summary>
    Private Sub Importa_file()


        ' The error handler is active for the whole method, from the two prompts and the file
        ' dialog to the final reload of the lists.
        On Error GoTo err_Importa_file
        Dim annullato As Boolean
        ' fileReader stays Nothing until the file is opened further down, so an error in the
        ' prompts or the dialog reaches the handler with no reader to close, which is why the
        ' handler tests it first.
        Dim fileReader As StreamReader
        Dim linea_letta As String
        ' vv receives the x coordinate of each grid-placed peripheral. It is reset to 0 for every
        ' node but is only read right after being set.
        Dim vv As Int32
        ' Each quanti_ or quante_ counter holds the count parsed from one section header and
        ' bounds the loop that reads that many data lines right after the header.
        Dim quanti_nodi As Int32
        Dim quante_periferiche As Int32
        Dim quante_azioni As Int32
        Dim quanti_orario As Int32

        Dim quanti_scenari As Integer
        Dim quanti_elenco As Integer
        Dim quanti_sinottico As Int32
        Dim quanti_sicurezza_ingressi As Integer
        Dim quanti_sicurezza_settori As Integer
        Dim quante_sedi As Int32
        ' p_inizio is the left margin of the peripheral grid. Both branches of the wrap test set
        ' it to 30, so every grid row starts at x 30.
        Dim p_inizio As Integer
        ' p_ultimo counts the grid slots used in the current row, from 0 up to 14. Reaching 14
        ' starts a new row.
        Dim p_ultimo As Integer
        ' posizione_y is the y of the current grid row. It starts at 40 for each node and grows by
        ' p_righe on each wrap.
        Dim posizione_y As Integer
        ' Horizontal distance between grid columns. With 14 slots per row, the last column lies at
        ' 30 + 13 * 98 = 1304.
        Dim p_colonne As Integer = 98
        ' Vertical distance between grid rows, so the third row of a node lies at 40 + 2 * 60 =
        ' 160.
        Dim p_righe As Integer = 60
        ' DBIngressi is declared once and gets a fresh row on each pass of the security-input
        ' loop.
        Dim DBIngressi As DataRow
        Dim sezione_mid As String
        ' inizio_speciale and ultima_posizione bound the part of the progress bar owned by the
        ' section being read. They are Double because node slices can be fractional, and Int
        ' truncates them only when the bar is updated.
        Dim inizio_speciale As Double
        Dim testo_prefisso As String
        ' ultima_posizione carries over from one section to the next. If the node section sets no
        ' slice, it is still 0 and the schedules use 0 to 10.
        Dim ultima_posizione As Double


        ' nuovo_settore gets a fresh row for each sector line.
        Dim nuovo_settore As DataRow
        Dim tabella_orario As DataTable
        ' cosa holds the header name being looked for. Its length decides where the count starts:
        ' "PERIFERICHE3" has 11 letters, so Mid from position 12 gives "3".
        Dim cosa As String
        ' inizio_decodifica is always the position of the last "$" plus one, which is where the
        ' next field starts within the working text.
        Dim inizio_decodifica As Integer
        ' sezione_del_file holds the field just cut out, before it is tested for "NNN", "ON" or
        ' "OFF" or passed to Val or CDate.
        Dim sezione_del_file As String
        ' id_scenario keeps the identifier found for the current scenario line, so every AZIONISCE
        ' action below it can store the same value.
        Dim id_scenario As Int32


        ' When there are unsaved changes, Yes saves them through Salva_Progetto_elabora and No
        ' skips saving. Either answer goes on with the import. The default button is No.
        If modifica_database = True Then
            ' The MsgBox result is held as a number and compared with the vbNo and vbYes
            ' constants.
            Dim Answer As VariantType 'Declare variable.<<<<<<<<
            Dim Mess As String
            Dim Style As VariantType
            Dim Title As String
            ' Adding the three constants combines them into one style: Yes and No buttons, a
            ' question icon, and No as the default button, so pressing Enter skips saving.
            Style = vbYesNo + vbQuestion + vbDefaultButton2    ' Define buttons.
            Mess = "Attenzione !!!!! Non Hai Salvato le ultime modifiche vuoi salvare ?"   ' Set message.
            Title = "Decidi"    ' Set title.
            ' Display message.
            Answer = MsgBox(Mess, Style, Title)
            Select Case Answer
                Case vbNo

                Case vbYes
                    ' After saving, control leaves the Select and goes on to the next check. An
                    ' error raised out of the save reaches the error handler and ends the import
                    ' before the dialog opens.
                    Salva_Progetto_elabora("Leggi")
            End Select

        End If
        ' When nodes are already loaded, No leaves without reading anything and Yes continues. The
        ' default button is No.
        If tabella_nodi.Rows.Count > 0 Then
            Dim Answer As VariantType 'Declare variable.<<<<<<<<
            Dim Mess As String
            Dim Style As VariantType
            Dim Title As String

            ' This second prompt depends only on tabella_nodi holding rows, so it is asked even
            ' right after the first prompt has saved.
            Mess = "Attenzione !!!!! Vuoi Leggere una nuova configurazione ?"   ' Set message.
            Style = vbYesNo + vbQuestion + vbDefaultButton2    ' Define buttons.
            Title = "Decidi"    ' Set title.
            ' Display message.
            Answer = MsgBox(Mess, Style, Title)
            Select Case Answer

                Case vbNo

                    ' This exit comes before the dialog is shown and before any table is cleared
                    ' or the reader is opened.
                    GoTo Esci_import

                Case vbYes

            End Select

        End If

        ' Clearing the name first means a cancelled dialog leaves it empty, and the ".txt" check
        ' then ends the import.
        Open_File.FileName = ""
        ' The dialog opens in a fixed folder. The user can still browse to another one.
        Open_File.InitialDirectory = "c:\melvatro\Domotecnico\Proget\Domocontrol"
        ' Only ".txt" files are listed, and FilterIndex 1 makes that filter the one shown.
        Open_File.Filter = "File dati (*.txt)|*.txt"
        Open_File.FilterIndex = 1
        ' Single selection, so FileName and SafeFileName both refer to one file.
        Open_File.Multiselect = False


        ' The import does not go on or stop because of this result. The file name test below
        ' decides that, and with CompareMethod.Text it also accepts ".TXT" anywhere in the full
        ' path.
        annullato = Open_File.ShowDialog <> Windows.Forms.DialogResult.None

        ' Not a TXT file: nothing to import.
        If InStr(1, Open_File.FileName, ".txt", CompareMethod.Text) = 0 Then

            ' Leaves before the file is opened, so no data is touched.
            GoTo Esci_import

        End If

        ' From here the reader is open. The normal end and the error handler both close it. The
        ' two jumps to Esci_import above are the only exits that never open it.
        fileReader = New StreamReader(Open_File.FileName)

        ' Strips the four characters of ".txt". A name like "abc-xyz.txt" gives user "abc" and
        ' application "xyz". Only the first "-" splits, so "a-b-c.txt" gives "a" and "b-c".
        ' Without a "-", the whole name becomes the user.
        testo_prefisso = Mid(Open_File.SafeFileName, 1, Len(Open_File.SafeFileName) - 4)
        ' InStr gives the position of the first "-", and any non-zero position counts as True
        ' here.
        If InStr(testo_prefisso, "-") Then
            Utente_proget.Text = Mid(testo_prefisso, 1, InStr(testo_prefisso, "-") - 1)
            ' A length of Len minus the dash position takes everything after the dash. In
            ' "abc-xyz" the dash is at 4, and a length of 7 - 4 = 3 gives "xyz".
            Applicazione_proget.Text = Mid(testo_prefisso, InStr(testo_prefisso, "-") + 1, Len(testo_prefisso) - InStr(testo_prefisso, "-"))
        Else
            Utente_proget.Text = testo_prefisso
            Applicazione_proget.Text = ""
        End If

        ' Runs only when nodes are already loaded and the file's first line is DOMOCONTROL.
        linea_letta = fileReader.ReadLine()
        If tabella_nodi.Rows.Count > 0 AndAlso linea_letta = "DOMOCONTROL" Then
            ' When this call is skipped, nothing is deleted, and the sections below add their rows
            ' to whatever the tables already hold.
            Elimina_dati_database("Importa", Barra_parameter)
        End If

        ' The label shows the user taken from the file name while the sections are read. The
        ' footer lines replace it at the end.
        Label_progetto.Text = "Elaborazione File " & Utente_proget.Text

        ' The command panel and the two guide lines are hidden for the whole import. Nothing later
        ' in this method shows them again.
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False
        ChangeProgBarColor(Barra_parameter, Form_MappeNodi.ProgressBarColor.Red)
        ' The bar restarts at 0. The section ranges add up to 100 when every progress-moving
        ' section is present: 60 for nodes, 10 each for schedules and scenarios, and 20 for the
        ' synoptic. The security and site sections never move it.
        Barra_parameter.Value = 0
        Barra_parameter.Visible = True

        '---------------------Caricamento Orario-------------------

        Dim stufanodo As Integer
        ' stufanodo and stufaperiferica first take the numbers read from the file. They are then
        ' replaced by lookup results before they are stored on child rows.
        Dim stufaperiferica As Integer
        ' contatore holds the position of the next "$" in the working text. Resetting it at each
        ' header does no harm, because the next InStr overwrites it.
        Dim contatore As Integer = 0
        ' righedatatable points at an existing scenario row found by its identifier, and that row
        ' is edited in place.
        Dim righedatatable As DataRow
        ' ppI is the share of the 60 node units given to each node.
        Dim ppI As Double
        tabella_orario = Orario_AccessiTableAdapter.GetData()

        ' The first line must be exactly DOMOCONTROL for any section to be read.
        If linea_letta = "DOMOCONTROL" Then
            'decodifica nodi----------------------------------------------------
            cosa = "NODI"
            linea_letta = fileReader.ReadLine()

            ' Only the first characters are compared, so a header such as "NODI 12" still matches.
            ' Val skips the space and gives 12.
            If Mid(linea_letta, 1, Len(cosa)) = "NODI" Then
                ' A header is the section name followed directly by its count, so "NODI12" gives
                ' 12. Val stops at the first non-digit and gives 0 when no number follows, in
                ' which case the loop body never runs. Every section below uses the same header
                ' rule.
                quanti_nodi = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0
                ' The nodes share the first 60 units of the progress bar, each getting an equal
                ' slice. With 4 nodes ppI is 15, so node index 2 covers 30 to 45. With 7 nodes ppI
                ' is about 8.57, and Int later truncates node index 1 to the range 8 to 17. The
                ' "/" operator divides as Double, so a count of 0 raises nothing here and the loop
                ' simply does not run.
                ppI = 60 / quanti_nodi
                ' t counts from 0, so the node with index t owns the bar range from ppI * t to ppI
                ' * (t + 1).
                For t = 0 To quanti_nodi - 1
                    ' The layout grid restarts for every node: column counter 0, first row at y
                    ' 40.
                    p_ultimo = 0
                    vv = 0
                    posizione_y = 40
                    ' The row is built fully in memory and added to the table only after all its
                    ' fields are set.
                    Dim r As DataRow = DatiDataSet.Nodo.NewRow()
                    sezione_del_file = ""
                    linea_letta = fileReader.ReadLine()
                    ' The whole line becomes the working text, and each field step cuts the front
                    ' off it.
                    sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                    '''''''''''''NODO
                    contatore = InStr(sezione_mid, "$")
                    ' Fields are separated by "$", and the first field is cut straight from the
                    ' line. A line with no "$" makes contatore 0, so Mid gets a length of -1,
                    ' which raises an error and ends the import.
                    sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                    ' The node number is also kept in stufanodo, because after the row is saved
                    ' the node's identifier can only be found by this number.
                    r("Numero") = Val(sezione_del_file)
                    stufanodo = Val(sezione_del_file)
                    inizio_decodifica = contatore + 1
                    ' Drops the field just read, and its "$", from the front of the text.
                    ' Len(linea_letta) is never shorter than what remains, so the rest of the line
                    ' stays whole. Example: "5$2$Hall$..." leaves "2$Hall$...". Every later field
                    ' repeats this step, so the fields must appear in exactly this order.
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))

                    contatore = InStr(sezione_mid, "$")
                    ' decodifica_file_ORA receives the position of the field's closing "$" and the
                    ' working text. Its result is the field text checked on the following lines.
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    ' Val turns the field into a number. Text that does not start with a number,
                    ' "NNN" included, gives 0.
                    r("Sedi") = Val(sezione_del_file)

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    ' "NNN" in the file marks an empty field and is stored as DBNull.
                    If sezione_del_file <> "NNN" Then
                        r("Descrizione") = sezione_del_file
                    Else
                        r("Descrizione") = DBNull.Value
                    End If

                    ''''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    ' This field has no "NNN" test, so "NNN" is stored as it stands.
                    r("Tipo_Nodo") = sezione_del_file


                    ''''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    ' Only the exact texts "ON" and "OFF" set this flag. Any other text leaves the
                    ' column at the new row's default.
                    If sezione_del_file = "ON" Then
                        r("A_In1") = True
                    End If
                    If sezione_del_file = "OFF" Then
                        r("A_In1") = False
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file = "ON" Then
                        r("A_In2") = True
                    End If
                    If sezione_del_file = "OFF" Then
                        r("A_In2") = False
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file = "ON" Then
                        r("A_In3") = True
                    End If
                    If sezione_del_file = "OFF" Then
                        r("A_In3") = False
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file = "ON" Then
                        r("A_In4") = True
                    End If
                    If sezione_del_file = "OFF" Then
                        r("A_In4") = False
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Allarme_1") = sezione_del_file
                    Else
                        r("Allarme_1") = DBNull.Value
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Allarme_2") = sezione_del_file
                    Else
                        r("Allarme_2") = DBNull.Value
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Allarme_3") = sezione_del_file
                    Else
                        r("Allarme_3") = DBNull.Value
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Allarme_4") = sezione_del_file
                    Else
                        r("Allarme_4") = DBNull.Value
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Out_1") = sezione_del_file
                    Else
                        r("Out_1") = DBNull.Value
                    End If

                    '''''''''''''''''''''''''''
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If sezione_del_file <> "NNN" Then
                        r("Out_2") = sezione_del_file
                    Else
                        r("Out_2") = DBNull.Value
                    End If

                    ' Each node is saved and reloaded on its own before its peripherals are read.
                    ' Update sends the added row to the database, so the RestituisceID_NODO lookup
                    ' that follows can find the node by its number.
                    DatiDataSet.Nodo.Rows.Add(r)
                    Me.Validate()
                    Nodo_BindingSource.EndEdit()
                    ' Update writes this one new node. The later lookup by number depends on the
                    ' row being in the database at that point.
                    NodoTableAdapter.Update(DatiDataSet.Nodo)
                    ' Fill reloads the node table after each save, so the dataset reflects the
                    ' database before the next node is read.
                    NodoTableAdapter.Fill(DatiDataSet.Nodo)

                    'decodifica periferiche
                    cosa = "PERIFERICHE"
                    ' Every node line must be followed directly by its PERIFERICHE header, even
                    ' when the node has no peripherals. If the next line is something else, it is
                    ' consumed and the node gets no peripherals.
                    linea_letta = fileReader.ReadLine()

                    If Mid(linea_letta, 1, Len(cosa)) = "PERIFERICHE" Then
                        ' A header of just "PERIFERICHE" leaves an empty text after the name, and
                        ' Val of that is 0, so the node gets no peripheral lines.
                        quante_periferiche = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                        contatore = 0
                        ' This node's slice of the bar runs from ppI * t to ppI * (t + 1).
                        ' ultima_posizione keeps the end of the last slice, and the schedule
                        ' section starts from there.
                        inizio_speciale = ppI * t
                        ultima_posizione = ppI * (t + 1)
                        ' When the count is 0, the bar does not move for this node and no lookup
                        ' is done.
                        If quante_periferiche > 0 Then
                            ' Replaces the node number read from the file with the result of
                            ' RestituisceID_NODO for that number. That result is stored as Nodo on
                            ' every peripheral of this node. It runs only when the node has at
                            ' least one peripheral.
                            stufanodo = NodoTableAdapter.RestituisceID_NODO(stufanodo)
                            ' Each pass reads one peripheral line, saves it, and then reads its
                            ' AZIONI block, so peripheral and action lines interleave in the file.
                            For w = 0 To quante_periferiche - 1

                                ' The peripheral row is built in memory and added to the table
                                ' only after all its fields and its position are set.
                                Dim rP As DataRow = DatiDataSet.Periferiche.NewRow()
                                sezione_del_file = ""
                                linea_letta = fileReader.ReadLine()
                                sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                                contatore = InStr(sezione_mid, "$")
                                ' The peripheral number is also kept in stufaperiferica for the
                                ' action lookup below.
                                sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                                rP("Numero") = Val(sezione_del_file)
                                stufaperiferica = Val(sezione_del_file)
                                ''''''''''''''''''''''''''''
                                inizio_decodifica = contatore + 1
                                sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                contatore = InStr(sezione_mid, "$")
                                sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                ' Tipo is stored first and then chooses the placement. Only the
                                ' six exact texts below get fixed coordinates.
                                rP("Tipo") = sezione_del_file
                                Select Case sezione_del_file
                                    ' These types always get fixed coordinates and do not take a
                                    ' grid slot, so they never shift the other peripherals.
                                    Case "AL1NODO"
                                        rP("Posizione_X") = 88
                                        rP("Posizione_y") = 2

                                    Case "AL2NODO"
                                        ' The four alarm types sit on one line at y 2, 25 apart,
                                        ' from x 88 for AL1NODO to x 163 for AL4NODO.
                                        rP("Posizione_X") = 113
                                        rP("Posizione_y") = 2

                                    Case "AL3NODO"
                                        rP("Posizione_X") = 138
                                        rP("Posizione_y") = 2

                                    Case "AL4NODO"
                                        rP("Posizione_X") = 163
                                        rP("Posizione_y") = 2

                                    Case "REL1NODO"
                                        ' The two relay types sit at y 640, and REL2NODO lies 98
                                        ' to the right of REL1NODO, the same spacing as the grid
                                        ' columns.
                                        rP("Posizione_X") = 1206
                                        rP("Posizione_y") = 640

                                    Case "REL2NODO"
                                        rP("Posizione_X") = 1304
                                        rP("Posizione_y") = 640

                                    Case Else

                                        ' Peripherals without a fixed position fill a grid of 14
                                        ' per row. x is 30 + column * 98, and each new row adds 60
                                        ' to y. Example: the 14th such peripheral sits at x 30 +
                                        ' 13 * 98 = 1304 and y 40. The 15th wraps to column 0,
                                        ' which gives x 30 and y 100.
                                        If p_ultimo = 14 Then
                                            ' On a wrap the slot counter returns to 0, so the
                                            ' peripheral placed now takes column 0 of the new row.
                                            p_ultimo = 0
                                            p_inizio = 30
                                            posizione_y = posizione_y + p_righe
                                        Else
                                            p_inizio = 30
                                        End If
                                        ' The x position comes from the slot count. The third grid
                                        ' peripheral of a node has p_ultimo 2 and gets 30 + 2 * 98
                                        ' = 226.
                                        vv = p_inizio + p_ultimo * p_colonne
                                        p_ultimo = p_ultimo + 1
                                        rP("Posizione_X") = vv
                                        rP("Posizione_y") = posizione_y
                                End Select

                                ''''''''''''''''''''''''''''
                                inizio_decodifica = contatore + 1
                                sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))

                                contatore = InStr(sezione_mid, "$")
                                sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                If sezione_del_file <> "NNN" Then
                                    rP("Descrizione") = sezione_del_file
                                Else
                                    rP("Descrizione") = DBNull.Value
                                End If

                                ''''''''''''''''''''''''''''
                                inizio_decodifica = contatore + 1
                                sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                contatore = InStr(sezione_mid, "$")

                                sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                ' Classe has no "NNN" test and is stored as read.
                                rP("Classe") = sezione_del_file

                                ''''''''''''''''''''''''''''
                                inizio_decodifica = contatore + 1
                                sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                contatore = InStr(sezione_mid, "$")

                                sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                ' Attuatore and Seriale both go through Val, so a field that is
                                ' not numeric gives 0.
                                rP("Attuatore") = Val(sezione_del_file)

                                ''''''''''''''''''''''''''''
                                inizio_decodifica = contatore + 1
                                sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                contatore = InStr(sezione_mid, "$")

                                sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)

                                rP("Seriale") = Val(sezione_del_file)
                                ' Imported peripherals are always stored with Nuovo_Inserimento
                                ' set to False.
                                rP("Nuovo_Inserimento") = False
                                ' Nodo stores the identifier returned by the lookup above, not the
                                ' node number written in the file.
                                rP("Nodo") = stufanodo

                                DatiDataSet.Periferiche.Rows.Add(rP)


                                ' Each peripheral is saved and reloaded before its action lines
                                ' are read, so the lookup of its identifier can find it.
                                Me.Validate()
                                Periferiche_BindingSource.EndEdit()
                                PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
                                PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)
                                '-------------------------------------------------------------------------------------------
                                cosa = "AZIONI"
                                ' Every peripheral line must be followed by an AZIONI header, also
                                ' when the count is 0. Otherwise the next peripheral line is taken
                                ' as the header and lost.
                                linea_letta = fileReader.ReadLine()

                                ' Only the first six characters are compared, so a line starting
                                ' with "AZIONISCE" also passes here. Val of the rest, "SCE...",
                                ' gives 0, so no action lines are read.
                                If Mid(linea_letta, 1, Len(cosa)) = "AZIONI" Then
                                    ' A header of "AZIONI" alone or "AZIONI0" gives 0, so the
                                    ' peripheral has no actions and nothing is saved for it.
                                    quante_azioni = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                                    contatore = 0


                                    If quante_azioni > 0 Then
                                        ' Swaps the peripheral number for the value
                                        ' Periferiche_Presenti_Nodo_Numero gives for this node.
                                        ' Every action of the peripheral stores that value as
                                        ' ID_Periferica. It is done once, before the loop, and
                                        ' only when there are actions.
                                        stufaperiferica = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Numero(stufanodo, stufaperiferica)
                                        ' Action lines follow the AZIONI header directly, before
                                        ' the next peripheral line.
                                        For az = 0 To quante_azioni - 1
                                            Dim rAZ As DataRow = DatiDataSet.Azione.NewRow()
                                            sezione_del_file = ""
                                            linea_letta = fileReader.ReadLine()
                                            sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                                            contatore = InStr(sezione_mid, "$")
                                            ' The first field of an action line is read but not
                                            ' stored. Storing starts with the second field, the
                                            ' node. Scenario action lines, synoptic lines and site
                                            ' lines skip their first field the same way.
                                            sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                                            inizio_decodifica = contatore + 1
                                            sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                            contatore = InStr(sezione_mid, "$")

                                            sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                            ' Nodo takes the node number written in the action
                                            ' line, while ID_Periferica takes the lookup result
                                            ' shared by every action of this peripheral.
                                            rAZ("Nodo") = Val(sezione_del_file)
                                            rAZ("ID_Periferica") = stufaperiferica

                                            inizio_decodifica = contatore + 1
                                            sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                            contatore = InStr(sezione_mid, "$")
                                            sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                            If sezione_del_file <> "NNN" Then
                                                rAZ("Periferica") = Val(sezione_del_file)
                                            Else
                                                rAZ("Periferica") = DBNull.Value
                                            End If

                                            inizio_decodifica = contatore + 1
                                            sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                            contatore = InStr(sezione_mid, "$")
                                            sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                            If sezione_del_file <> "NNN" Then
                                                ' Dato_H and Dato_L are stored as text, unlike
                                                ' Periferica, which goes through Val.
                                                rAZ("Dato_H") = sezione_del_file
                                            Else
                                                rAZ("Dato_H") = DBNull.Value
                                            End If
                                            inizio_decodifica = contatore + 1
                                            sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                            contatore = InStr(sezione_mid, "$")
                                            sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                            If sezione_del_file <> "NNN" Then
                                                rAZ("Dato_L") = sezione_del_file
                                            Else
                                                rAZ("Dato_L") = DBNull.Value
                                            End If

                                            ' Rows are only added to the dataset here. Nothing
                                            ' reaches the database until the batch save after the
                                            ' loop, so an error on any action line leaves none of
                                            ' this peripheral's actions saved.
                                            DatiDataSet.Azione.Rows.Add(rAZ)

                                        Next
                                        ' Actions are saved in one batch per peripheral, after all
                                        ' its action lines have been added.
                                        Me.Validate()
                                        Azioni_BindingSource.EndEdit()
                                        AzioneTableAdapter.Update(DatiDataSet.Azione)
                                        AzioneTableAdapter.Fill(DatiDataSet.Azione)

                                    End If

                                End If

                                ' Advances the bar within this node's slice, in proportion to w
                                ' out of quante_periferiche.
                                Aggiorna_Barra(Barra_parameter, Int(inizio_speciale), Int(ultima_posizione), w, quante_periferiche)

                            Next
                        End If
                    End If
                Next



            End If
            'decodifica orario------------------------------------------------------------------
            cosa = "ORARIO"
            linea_letta = fileReader.ReadLine()
            If Mid(linea_letta, 1, Len(cosa)) = "ORARIO" Then
                ' The count bounds how many existing schedule rows are overwritten. Rows beyond it
                ' keep their earlier values.
                quanti_orario = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0
                ' The schedule section takes the 10 bar units after the node slices, for example
                ' 60 to 70 when nodes were read.
                inizio_speciale = ultima_posizione
                ultima_posizione = inizio_speciale + 10

                ' Schedules overwrite existing Orario_Accessi rows by position instead of adding
                ' new rows. The table must already hold at least quanti_orario rows, or Rows(rO)
                ' raises an error and the import stops. Each profile is labelled by its position,
                ' so the third schedule line becomes "Profilo3".
                For rO = 0 To quanti_orario - 1
                    sezione_del_file = ""
                    linea_letta = fileReader.ReadLine()
                    sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    ' The first field of a schedule line is cut out but not stored. The label
                    ' comes from the loop index instead.
                    sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                    'decodifica nome orario
                    DatiDataSet.Orario_Accessi.Rows(rO)("Etichetta") = "Profilo" & Format((rO + 1), "")

                    ' Each day holds four times in the order entrata, pausa, rientro, uscita,
                    ' Monday to Sunday, 28 fields in all. A field shorter than 4 characters is
                    ' stored as DBNull. CDate turns a value such as "08:15" into a time; text it
                    ' cannot convert raises an error.
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    ' From here each of the 28 day fields is cut in turn and written to the same
                    ' row rO.
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    '$$D1NNN08:25$17:10$$$$$08:15$14:20$$08:15$14:20$$08:15$14:20$08:00$14:00$08:00$14:00
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_entrata") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    ' For break and return, "00:00" also becomes DBNull. For entry and exit,
                    ' "00:00" is kept as a time.
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_rientro") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Lunedi_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_entrata") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_rientro") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Martedi_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_entrata") = DBNull.Value
                    End If


                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_rientro") = DBNull.Value
                    End If


                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Mercoledi_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_entrata") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_rientro") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Giovedi_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_entrata") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_rientro") = DBNull.Value
                    End If
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Venerdi_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_entrata") = DBNull.Value
                    End If
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_rientro") = DBNull.Value
                    End If
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Sabato_uscita") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_entrata") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_entrata") = DBNull.Value
                    End If
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_pausa") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_pausa") = DBNull.Value
                    End If

                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 And sezione_del_file <> "00:00" Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_rientro") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_rientro") = DBNull.Value
                    End If
                    inizio_decodifica = contatore + 1
                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                    contatore = InStr(sezione_mid, "$")
                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                    If Len(sezione_del_file) >= 4 Then
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_uscita") = CDate(sezione_del_file)
                    Else
                        DatiDataSet.Orario_Accessi.Rows(rO)("Domenica_uscita") = DBNull.Value
                    End If
                    ' The bar moves once per schedule line inside the 10-unit schedule range.
                    Aggiorna_Barra(Barra_parameter, Int(inizio_speciale), Int(ultima_posizione), rO, 4)
                Next
                ' The schedule rows are saved once, after all lines, because only rows already in
                ' the table were edited.
                Orario_Accessi_BindingSource.EndEdit()
                Me.Validate()
                Orario_AccessiTableAdapter.Update(DatiDataSet.Orario_Accessi)
                Orario_AccessiTableAdapter.Fill(DatiDataSet.Orario_Accessi)
            End If

            '---------------------scenari------------------------
            cosa = "SCENARI"
            linea_letta = fileReader.ReadLine()

            ' The scenario block is read, and the bar slice moved, only when this header matches.
            If Mid(linea_letta, 1, Len(cosa)) = "SCENARI" Then
                quanti_scenari = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0
                ' Scenarios take the 10 units after the schedules, for example 70 to 80 after full
                ' node and schedule sections.
                inizio_speciale = ultima_posizione
                ultima_posizione = inizio_speciale + 10

                ' With a count of 0, no scenario is edited and nothing from this section is saved.
                If quanti_scenari > 0 Then
                    For sc = 0 To quanti_scenari - 1
                        sezione_del_file = ""
                        linea_letta = fileReader.ReadLine()
                        sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        ' The first field is the scenario name passed to the lookup.
                        sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                        ' Scenarios are never created here. The first field names a scenario, and
                        ' its row is looked up by the identifier that Restituisce_Id_scenario
                        ' returns. If no row matches, FindByID_Scenari returns Nothing, the first
                        ' assignment below raises an error, and the import ends through the error
                        ' handler.
                        id_scenario = ScenariTableAdapter.Restituisce_Id_scenario(sezione_del_file)
                        ' FindByID_Scenari searches only the rows loaded in DatiDataSet.Scenari,
                        ' so the scenario must already be in the dataset as well as known to the
                        ' lookup.
                        righedatatable = DatiDataSet.Scenari.FindByID_Scenari(id_scenario)
                        'decodifica tipo scenario
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' Tipo is stored as read, with no "NNN" test.
                        righedatatable("Tipo") = sezione_del_file
                        '''''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' Only "Time" and "NNN" change this flag. Any other text keeps the value
                        ' the existing scenario row already had. The Web, Password, Badge and Set
                        ' flags below follow the same rule with their own texts.
                        If sezione_del_file = "Time" Then
                            righedatatable("Time") = True
                        End If
                        If sezione_del_file = "NNN" Then
                            righedatatable("Time") = False
                        End If
                        '''''''''''''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "Web" Then
                            righedatatable("Web") = True
                        End If
                        If sezione_del_file = "NNN" Then
                            righedatatable("Web") = False
                        End If
                        ''''''''''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            righedatatable("Descrizione") = sezione_del_file
                        Else
                            righedatatable("Descrizione") = DBNull.Value
                        End If

                        '''''''''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "Password-ON" Then
                            righedatatable("Password") = True
                        End If
                        If sezione_del_file = "Password-OFF" Then
                            righedatatable("Password") = False
                        End If
                        '''''''''''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)

                        If sezione_del_file = "Badge-ON" Then
                            righedatatable("Abilita_Badge") = True
                        End If

                        If sezione_del_file = "Badge-OFF" Then
                            righedatatable("Abilita_Badge") = False
                        End If
                        '''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            righedatatable("Orario") = sezione_del_file
                        Else
                            righedatatable("Orario") = DBNull.Value
                        End If
                        ''''''''''''''''''

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set1") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set1") = False
                        End If

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set2") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set2") = False
                        End If

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set3") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set3") = False
                        End If

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set4") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set4") = False
                        End If
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set5") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set5") = False
                        End If

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set6") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set6") = False
                        End If
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "ON" Then
                            righedatatable("Set7") = True
                        End If
                        If sezione_del_file = "OFF" Then
                            righedatatable("Set7") = False
                        End If

                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' Sede goes through Val unless it is "NNN".
                            righedatatable("Sede") = Val(sezione_del_file)
                        Else
                            righedatatable("Sede") = DBNull.Value
                        End If

                        'decodifica azioni scenari
                        cosa = "AZIONISCE"
                        ' Each scenario line is followed by its AZIONISCE header and then that
                        ' many action lines, before the next scenario line.
                        linea_letta = fileReader.ReadLine()

                        ' An AZIONISCE header must follow every scenario line, even one with no
                        ' actions. Otherwise the next scenario line is used up by this test and
                        ' lost.
                        If Mid(linea_letta, 1, Len(cosa)) = "AZIONISCE" Then
                            quanti_elenco = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                            contatore = 0

                            If quanti_elenco > 0 Then
                                For el = 0 To quanti_elenco - 1
                                    ' Action-list rows are added to Elenco_Scenari and saved
                                    ' together with the scenario edits after all scenarios. An
                                    ' error on any scenario line leaves none of this section
                                    ' saved.
                                    Dim nuovo_elenco As DataRow = DatiDataSet.Elenco_Scenari.NewRow()
                                    sezione_del_file = ""
                                    linea_letta = fileReader.ReadLine()
                                    sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                                    contatore = InStr(sezione_mid, "$")
                                    ' The first field is skipped here as well; the node is the
                                    ' second field.
                                    sezione_del_file = Mid(linea_letta, 1, contatore - 1)

                                    'decodifica nodo
                                    inizio_decodifica = contatore + 1
                                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                    contatore = InStr(sezione_mid, "$")
                                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                    ' Nodo is the node number written in the line, passed through
                                    ' Val.
                                    nuovo_elenco("Nodo") = Val(sezione_del_file)
                                    ' Every action line is tied to the scenario found for the
                                    ' enclosing scenario line.
                                    nuovo_elenco("ID_Scenario") = id_scenario
                                    '''''''''''''''''''''''''''''
                                    inizio_decodifica = contatore + 1
                                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                    contatore = InStr(sezione_mid, "$")
                                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                    If sezione_del_file <> "NNN" Then
                                        nuovo_elenco("Periferica") = Val(sezione_del_file)
                                    Else
                                        nuovo_elenco("Periferica") = DBNull.Value
                                    End If
                                    inizio_decodifica = contatore + 1
                                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                    contatore = InStr(sezione_mid, "$")
                                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                    If sezione_del_file <> "NNN" Then
                                        nuovo_elenco("Dato_H") = sezione_del_file
                                    Else
                                        nuovo_elenco("Dato_H") = DBNull.Value
                                    End If
                                    inizio_decodifica = contatore + 1
                                    sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                                    contatore = InStr(sezione_mid, "$")
                                    sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                                    If sezione_del_file <> "NNN" Then
                                        nuovo_elenco("Dato_L") = sezione_del_file
                                    Else
                                        nuovo_elenco("Dato_L") = DBNull.Value
                                    End If

                                    ' The action row is added in memory only. The save comes after
                                    ' the outer scenario loop.
                                    DatiDataSet.Elenco_Scenari.Rows.Add(nuovo_elenco)
                                Next

                            End If

                        End If

                        ' The bar moves one step per scenario inside the 10-unit scenario range.
                        Aggiorna_Barra(Barra_parameter, Int(inizio_speciale), Int(ultima_posizione), sc, quanti_scenari)
                    Next

                    ' Scenario edits and their action lists are saved once, after all scenarios.
                    ' The scenario table is written before its list.
                    Me.Validate()
                    Scenari_BindingSource.EndEdit()
                    ScenariTableAdapter.Update(DatiDataSet.Scenari)
                    ' Scenari is written and reloaded before the action list is saved. The list
                    ' rows keep the id_scenario values set while reading.
                    ScenariTableAdapter.Fill(DatiDataSet.Scenari)
                    Elenco_Senario_BindingSource.EndEdit()

                    Elenco_ScenariTableAdapter.Update(DatiDataSet.Elenco_Scenari)
                    Elenco_ScenariTableAdapter.Fill(DatiDataSet.Elenco_Scenari)


                End If
            End If
            '-----------------------sinottico--------------------------------------
            cosa = "SINOTTICO"
            linea_letta = fileReader.ReadLine()

            If Mid(linea_letta, 1, Len(cosa)) = "SINOTTICO" Then
                ' As with the other headers, a missing number gives 0, and then nothing of this
                ' section is read or saved.
                quanti_sinottico = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0

                If quanti_sinottico > 0 Then
                    ' The synoptic section takes the next 20 units, for example 80 to 100 after
                    ' the nodes, schedules and scenarios. The bar moves here only when the count
                    ' is above 0.
                    inizio_speciale = ultima_posizione
                    ultima_posizione = inizio_speciale + 20
                    ' Synoptic lines are added one at a time and saved together after the loop, so
                    ' an error on any line leaves none of them saved.
                    For si = 0 To quanti_sinottico - 1
                        '''''''''''''''''''''''''''''
                        Dim nuovo_sinottico As DataRow = DatiDataSet.Azioni_Sinottico.NewRow()
                        sezione_del_file = ""
                        linea_letta = fileReader.ReadLine()
                        sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                        'decodifica classe
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' Classe is stored as read, with no "NNN" test.
                        nuovo_sinottico("Classe") = sezione_del_file
                        'decodifica password
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' Only the exact texts "Password-ON" and "Password-OFF" set this flag, and
                        ' "Badge-ON" and "Badge-OFF" the next one. Any other text leaves the new
                        ' row's default.
                        If sezione_del_file = "Password-ON" Then
                            nuovo_sinottico("Password") = True
                        End If
                        If sezione_del_file = "Password-OFF" Then
                            nuovo_sinottico("Password") = False
                        End If
                        'decodifica badge
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "Badge-ON" Then
                            nuovo_sinottico("Abilita_Badge") = True
                        End If
                        If sezione_del_file = "Badge-OFF" Then
                            nuovo_sinottico("Abilita_Badge") = False
                        End If
                        ''''''''''''''''''''
                        'decodifica nodo
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        nuovo_sinottico("Nodo") = Val(sezione_del_file)
                        ' stufanodo is reused here for the synoptic line. It no longer holds
                        ' anything from the node section.
                        stufanodo = Val(sezione_del_file)
                        'decodifica periferica
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        nuovo_sinottico("Periferica") = Val(sezione_del_file)

                        ' Both numbers stay in the row exactly as read. The node and peripheral
                        ' lookups that follow produce ID_Periferica. Those lookups depend on the
                        ' nodes and peripherals saved earlier in this same import.
                        stufaperiferica = Val(sezione_del_file)
                        ' The node number is turned into its identifier first, and that identifier
                        ' scopes the peripheral lookup on the next line.
                        stufanodo = NodoTableAdapter.RestituisceID_NODO(stufanodo)
                        stufaperiferica = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Numero(stufanodo, stufaperiferica)
                        nuovo_sinottico("ID_Periferica") = stufaperiferica
                        ''''''''''''''''''''''''''''''
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' N_Nodo_App goes through Val, so "NNN" or empty text gives 0.
                        nuovo_sinottico("N_Nodo_App") = Val(sezione_del_file)

                        DatiDataSet.Azioni_Sinottico.Rows.Add(nuovo_sinottico)

                        ' The bar moves one step per synoptic line inside the 20-unit range.
                        Aggiorna_Barra(Barra_parameter, Int(inizio_speciale), Int(ultima_posizione), si, quanti_sinottico)
                    Next
                    Me.Validate()
                    Azioni_sinottico_BindingSource.EndEdit()
                    Azioni_SinotticoTableAdapter.Update(DatiDataSet.Azioni_Sinottico)
                    Azioni_SinotticoTableAdapter.Fill(DatiDataSet.Azioni_Sinottico)

                End If
            End If


            '--------------------------sicurezza sezione ingressi-----------------------------------------
            cosa = "INGRESSI-SIC"
            linea_letta = fileReader.ReadLine()

            ' The header is compared against cosa, so the section name appears only once.
            If Mid(linea_letta, 1, Len(cosa)) = cosa Then
                quanti_sicurezza_ingressi = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0

                ' With a count of 0, nothing is added or saved for this section.
                If quanti_sicurezza_ingressi > 0 Then
                    For si = 0 To quanti_sicurezza_ingressi - 1
                        DBIngressi = DatiDataSet.Sicurezza_Ingressi.NewRow()
                        sezione_del_file = ""
                        linea_letta = fileReader.ReadLine()
                        sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                        ' Unlike most sections, the first field is stored here, as the input
                        ' number.
                        DBIngressi("Ingresso") = Val(sezione_del_file)
                        'decodifica descrizione
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' Here "NNN" leaves the column unset, so the new row keeps its default
                        ' instead of getting an explicit DBNull. The same applies to the
                        ' periferica and nodo fields below, and to the sector lines.
                        If sezione_del_file <> "NNN" Then
                            DBIngressi("Descrizione") = sezione_del_file
                        End If

                        'decodifica periferica
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' Periferica and Nodo go through Val when present.
                            DBIngressi("Periferica") = Val(sezione_del_file)
                        End If
                        'decodifica nodo
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DBIngressi("Nodo") = Val(sezione_del_file)
                        End If

                        ' Security inputs are added one by one and saved together after the loop.
                        DatiDataSet.Sicurezza_Ingressi.Rows.Add(DBIngressi)

                    Next

                    ' The security inputs are saved once after all their lines, so an error on any
                    ' line leaves none of them saved.
                    Me.Validate()
                    Ing_Sicurezza_BindingSource.EndEdit()
                    Sicurezza_IngressiTableAdapter.Update(DatiDataSet.Sicurezza_Ingressi)
                    Sicurezza_IngressiTableAdapter.Fill(DatiDataSet.Sicurezza_Ingressi)

                End If
            End If
            '---------------------------sicurezza sezione settori--------------------------------------
            cosa = "SETTORI-SIC"
            linea_letta = fileReader.ReadLine()

            If Mid(linea_letta, 1, Len(cosa)) = cosa Then

                quanti_sicurezza_settori = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0

                If quanti_sicurezza_settori > 0 Then
                    For sic = 0 To quanti_sicurezza_settori - 1
                        nuovo_settore = DatiDataSet.Sicurezza_Settori.NewRow()

                        sezione_del_file = ""
                        linea_letta = fileReader.ReadLine()
                        sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                        ' The first field is stored as the sector number.
                        nuovo_settore("Settore") = Val(sezione_del_file)
                        'decodifica descrizione
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            nuovo_settore("Descrizione") = sezione_del_file
                        End If
                        'decodifica periferica
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            nuovo_settore("Periferica") = Val(sezione_del_file)
                        End If
                        'decodifica nodo
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            nuovo_settore("Nodo") = Val(sezione_del_file)
                        End If

                        DatiDataSet.Sicurezza_Settori.Rows.Add(nuovo_settore)

                    Next
                    Me.Validate()
                    Settori_BindingSource.EndEdit()
                    Sicurezza_SettoriTableAdapter.Update(DatiDataSet.Sicurezza_Settori)
                    Sicurezza_SettoriTableAdapter.Fill(DatiDataSet.Sicurezza_Settori)

                End If
            End If
            '''''''''''''''''''''''''''''sedi web e parametri email   -------------------
            cosa = "SET-WEB"
            linea_letta = fileReader.ReadLine()

            ' Site settings also overwrite Sedi rows by position rather than adding rows. The
            ' table must already hold at least quante_sedi rows.
            If Mid(linea_letta, 1, Len(cosa)) = cosa Then

                quante_sedi = Val(Mid(linea_letta, Len(cosa) + 1, Len(linea_letta) - Len(cosa)))
                contatore = 0

                If quante_sedi > 0 Then
                    For sd = 0 To quante_sedi - 1
                        sezione_del_file = ""
                        linea_letta = fileReader.ReadLine()
                        sezione_mid = Mid(linea_letta, 1, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        ' The first field is cut out but not stored. The row is chosen by position
                        ' sd, so the first site line updates the first Sedi row.
                        sezione_del_file = Mid(linea_letta, 1, contatore - 1)
                        'decodifica iP provider posta
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("IP_Provaider_posta") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("IP_Provaider_posta") = DBNull.Value
                        End If
                        'decodifica porta
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' The port is stored as the text read, without Val.
                            DatiDataSet.Sedi.Rows(sd)("Porta_posta") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("Porta_posta") = DBNull.Value
                        End If
                        'decodifica accesso remoto autentificato
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        ' "0" and "1" are the only values that change this flag. Anything else
                        ' keeps the value the site row already had.
                        If sezione_del_file = "0" Then
                            DatiDataSet.Sedi.Rows(sd)("Accesso_autenticato") = False
                        End If
                        If sezione_del_file = "1" Then
                            DatiDataSet.Sedi.Rows(sd)("Accesso_autenticato") = True
                        End If
                        'decodifica notifica allarmi
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "0" Then
                            DatiDataSet.Sedi.Rows(sd)("Notifiche_allarmi") = False
                        End If
                        If sezione_del_file = "1" Then
                            DatiDataSet.Sedi.Rows(sd)("Notifiche_allarmi") = True
                        End If
                        'decodifica user posta
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("User_posta") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("User_posta") = DBNull.Value
                        End If
                        'decodifica password posta
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        ' The mail password goes through decodifica_file_ASC instead of
                        ' decodifica_file_ORA. For this field an empty result, not "NNN", marks a
                        ' missing value.
                        sezione_del_file = decodifica_file_ASC(contatore, sezione_mid)
                        If sezione_del_file <> "" Then
                            DatiDataSet.Sedi.Rows(sd)("Pw_posta") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("Pw_posta") = DBNull.Value
                        End If
                        'decodifica nome mittente
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("Mittente_nome") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("Mittente_nome") = DBNull.Value
                        End If
                        'decodifica indirizzo mittente
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("Mittente_indirizzo") = sezione_del_file
                        Else
                            DatiDataSet.Sedi.Rows(sd)("Mittente_indirizzo") = DBNull.Value
                        End If
                        'decodifica allarmi via LAN
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "0" Then
                            DatiDataSet.Sedi.Rows(sd)("Lan_allarmi") = False
                        End If
                        If sezione_del_file = "1" Then
                            DatiDataSet.Sedi.Rows(sd)("Lan_allarmi") = True
                        End If
                        'decodifica rele master
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file = "0" Then
                            DatiDataSet.Sedi.Rows(sd)("Rele_master") = False
                        End If
                        If sezione_del_file = "1" Then
                            DatiDataSet.Sedi.Rows(sd)("Rele_master") = True
                        End If
                        'decodifica nodo master allarmi
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' On these existing rows, "NNN" leaves the column as it was, while
                            ' earlier fields such as the mail server write DBNull for "NNN".
                            DatiDataSet.Sedi.Rows(sd)("Nodo_master_AL") = Val(sezione_del_file)
                        End If
                        'decodifica periferica master allarmi
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("Periferica_master_AL") = Val(sezione_del_file)
                        End If
                        'decodifica dato H master al
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' Dato_H_master_AL and Dato_L_master_AL go through Val here, unlike
                            ' the Dato_H and Dato_L text fields of actions.
                            DatiDataSet.Sedi.Rows(sd)("Dato_H_master_AL") = Val(sezione_del_file)
                        End If
                        'decodifica dato L master al
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("Dato_L_master_AL") = Val(sezione_del_file)
                        End If
                        'decodifica nodo sicurezza abbinata
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("SIC_Abinata_Nodo") = Val(sezione_del_file)
                        End If
                        'decodifica periferica sicurezza abbinata
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("SIC_Abinata_Periferica") = Val(sezione_del_file)
                        End If
                        'decodifica sede
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            ' Sede and Com are stored as text.
                            DatiDataSet.Sedi.Rows(sd)("Sede") = sezione_del_file
                        End If
                        'decodifica com
                        inizio_decodifica = contatore + 1
                        sezione_mid = Mid(sezione_mid, inizio_decodifica, Len(linea_letta))
                        contatore = InStr(sezione_mid, "$")
                        sezione_del_file = decodifica_file_ORA(contatore, sezione_mid)
                        If sezione_del_file <> "NNN" Then
                            DatiDataSet.Sedi.Rows(sd)("Com") = sezione_del_file
                        End If
                    Next
                    ' Site rows are saved once after all site lines.
                    Me.Validate()
                    Sedi_BindingSource.EndEdit()
                    SediTableAdapter.Update(DatiDataSet.Sedi)
                    SediTableAdapter.Fill(DatiDataSet.Sedi)
                End If
            End If

            ' After the last section, three lines give the user, the application and the date.
            ' They replace the values taken from the file name.
            Utente_proget.Text = ""
            Applicazione_proget.Text = ""
            Data_proget.Text = ""
            ' The three footer lines are taken in order, with no check of their content.
            linea_letta = fileReader.ReadLine()
            Utente_proget.Text = linea_letta
            linea_letta = fileReader.ReadLine()
            Applicazione_proget.Text = linea_letta
            linea_letta = fileReader.ReadLine()
            Data_proget.Text = linea_letta
            ' One more line is read and discarded.
            linea_letta = fileReader.ReadLine()

            ' The label joins the three footer values with single spaces.
            Label_progetto.Text = Utente_proget.Text & " " & Applicazione_proget.Text & " " & Data_proget.Text


            ' The reader is closed on this path before the cached tables and lists are reloaded.
            fileReader.Close()
        Else
            ' Nothing is read past the first line when it is not DOMOCONTROL.
            fileReader.Close()
            ' The label is reset and a message is shown, but the reloads below still run.
            Label_progetto.Text = "File"
            MsgBox("Il file non è Compatibile")
        End If

        ' Reloads the cached node and site tables so the rest of the form sees the imported data.
        tabella_nodi = NodoTableAdapter.GetData()
        tabella_sedi = SediTableAdapter.GetData()
        ' Bloccoclik_nodi is cleared after every import that reaches this point, whether or not
        ' the file was compatible.
        Bloccoclik_nodi = False
        ' The profile list is emptied and refilled from a fresh read of the schedule table, with
        ' the columns Etichetta and ID_Orario_Accessi, so imported labels such as "Profilo1"
        ' appear.
        Profilo_Letto.Text = ""
        Profilo_Letto.Items.Clear()
        Profilo_Letto.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Profilo_Letto.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
        Profilo_Letto.SourceDataTable = Orario_AccessiTableAdapter.GetData()
        ' The first profile is selected after the refill.
        Profilo_Letto.SelectedIndex = 0
        ' Carica_sedi and Carica_etichette_nodi are called after tabella_nodi and tabella_sedi
        ' have been refreshed.
        Carica_sedi()
        Carica_etichette_nodi()
        ' The handler is detached while the list is cleared and refilled. Setting Text, Items and
        ' SelectedIndex then does not run it, and it is attached again afterwards.
        RemoveHandler Orario_accessi.SelectedIndexChanged, AddressOf Orario_accessi_SelectedIndexChanged
        Orario_accessi.Text = ""
        Orario_accessi.Items.Clear()
        Orario_accessi.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Orario_accessi.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
        Orario_accessi.SourceDataTable = Orario_AccessiTableAdapter.GetData()
        Orario_accessi.SelectedIndex = 0
        AddHandler Orario_accessi.SelectedIndexChanged, AddressOf Orario_accessi_SelectedIndexChanged
        ' The node list follows the same order: detach the handler, refill, then attach it again.
        RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        Nodo_edit1.Text = ""
        Nodo_edit1.Items.Clear()
        Nodo_edit1.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
        Nodo_edit1.SourceDataString = New String() {"Numero", "Descrizione", "Tipo_Nodo", "ID_Nodo"}
        ' Get_Nodi_Esistenti supplies the rows, with Numero, Descrizione, Tipo_Nodo and ID_Nodo as
        ' the columns.
        Nodo_edit1.SourceDataTable = NodoTableAdapter.Get_Nodi_Esistenti()
        ' -1 leaves no node selected after the reload.
        Nodo_edit1.SelectedIndex = -1
        AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged

' The normal end, the "No" answer, a missing file and errors all come here to hide the project
' panel and the bar.
Esci_import:
        Panel_Progetto.Visible = False
        Barra_parameter.Visible = False
        ' Focus goes to Esci on every exit.
        Esci.Focus()
        ' Exit Sub keeps the normal path from running into the error handler below.
        Exit Sub
' Rows saved before an error stay in the database. Nodes and peripherals are saved one at a time,
' and each finished section is saved before the next is read, so only the unsaved rows of the
' failing section are lost.
err_Importa_file:
        ' Err.Description is shown exactly as the runtime reports it.
        MsgBox(Err.Description)
        If fileReader IsNot Nothing Then
            fileReader.Close()
        End If
        ' Resume clears the error state and leaves through the common exit.
        Resume Esci_import
    End Sub

End Class
