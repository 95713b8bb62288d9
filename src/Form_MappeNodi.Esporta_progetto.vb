' Writes the whole project database behind the node map to a plain text file, section by section,
' while driving a progress bar on the form. Data come through the table adapters and are written
' in a fixed order: a header, then nodes with their peripherals and each peripheral's actions,
' five access-time profiles, scenarios with their actions, synoptic actions, security inputs and
' sectors, per-site web and mail settings, and finally user, application and date lines. Each
' section opens with a tag followed by its row count. In each record the first field ends with
' "$", later fields end with "^$", and "NNN" marks a null value. Any runtime error jumps to a
' handler that closes the writer, shows the message and shares the normal cleanup.
Imports System.IO

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' nome_file is the destination path, and an existing file there is overwritten because
    ''' StreamWriter is opened without append. A full write clears modifica_database and shows user,
    ''' application and date in Label_progetto. Every outcome ends by hiding the project panel and
    ''' the progress bar and giving focus to Esci.
    ''' </summary>
    Private Sub Esporta_File(ByVal nome_file As String)
        ' From here on any exception continues at errore, including a failing StreamWriter
        ' constructor or a DBNull in a column that is read without a check, so no step below tests
        ' for errors inline.
        On Error GoTo errore

        ' **************** Salvataggio del database su file *******************
        ' Legge il database
        If InStr(nome_file, ".txt") = 0 Then
            GoTo errore_return
        End If

        ' The writer is opened before any data is written, so every later section goes into it.
        ' The handler at errore closes it, and whatever was written before a failure stays in the
        ' file.
        Dim miofile As New StreamWriter(nome_file)
        Dim dr, i As Integer
        Dim d_table As DataTable
        Dim bs As New BindingSource
        Dim conteggio As Integer
        Dim passo_percentuale As Integer
        Dim avanzamento, avanzamento_precedente As Integer
        ' The green bar is reset to 0 and shown, and the two guide lines are hidden, before the
        ' long write begins. errore_return hides the bar again on every exit.
        ChangeProgBarColor(Barra_parameter, ProgressBarColor.Green)
        LineaOR.Visible = False
        LineaVER.Visible = False
        Barra_parameter.Value = 0
        Barra_parameter.Visible = True

        ' legge tutti i nodi nella mappa
        Dim nodi As DataTable = NodoTableAdapter.Get_Nodi_Esistenti()

        ' legge gli orari dei nodi
        d_table = Orario_AccessiTableAdapter.GetData()
        Dim orario As New BindingSource
        Dim r_ora As Integer
        ' d_array is one byte buffer shared by two sections. Slots 6 to 61 hold an access-time
        ' profile for ORARIO, and slots 0 to 15 hold the mail password codes for SET-WEB. Each
        ' section re-initialises its own range before filling it.
        Dim d_array(100), valore As Byte
        orario.DataSource = d_table

        ' legge gli scenari
        Dim scenario1 As DataTable = ScenariTableAdapter.Scenari_in_UsoGetData()
        Dim contatore As Integer
        Dim rigo As String

        ' legge parametri sicurezza
        Dim ingresso As DataTable = Sicurezza_IngressiTableAdapter.GetData()
        Dim settore As DataTable = Sicurezza_SettoriTableAdapter.GetData()
        Dim sede_web As DataTable = SediTableAdapter.GetData()

        ' *************** Salvataggio su file ***************
        miofile.WriteLine("DOMOCONTROL")

        ' salva i nodi
        miofile.WriteLine("NODI" & Format(nodi.Rows.Count))
        ' Nodes take 80 percent of the bar, split evenly. With 4 nodes, passo_percentuale =
        ' CInt(80 / 4) = 20, so node 0 moves the bar within 0-20, node 1 within 20-40, and so on
        ' up to 80. The guard keeps the division away from a zero row count.
        If nodi.Rows.Count > 0 Then
            passo_percentuale = CInt(80 / nodi.Rows.Count)
            For dr = 0 To nodi.Rows.Count - 1

                ' A node line starts with Numero followed by "$", and every later field ends with
                ' "^$". For Numero 3 and Sedi 1 the line starts "3$1^$". Descrizione and Tipo_Nodo
                ' are joined with + and have no DBNull check, so they must hold values.
                rigo = Format(nodi.Rows(dr).Item("Numero")) & "$"
                rigo = rigo & Format(nodi.Rows(dr).Item("Sedi")) & "^$"
                rigo = rigo + (nodi.Rows(dr).Item("Descrizione")) + "^$"
                rigo = rigo + (nodi.Rows(dr).Item("Tipo_Nodo")) + "^$"

                ' The four A_In flags are written as ON or OFF. They are compared to True
                ' directly, so a null flag raises an error and the export ends in the handler.
                If nodi.Rows(dr).Item("A_In1") = True Then
                    rigo = rigo + "ON^$"
                Else
                    rigo = rigo + "OFF^$"
                End If
                If nodi.Rows(dr).Item("A_In2") = True Then
                    rigo = rigo + "ON^$"
                Else
                    rigo = rigo + "OFF^$"
                End If
                If nodi.Rows(dr).Item("A_In3") = True Then
                    rigo = rigo + "ON^$"
                Else
                    rigo = rigo + "OFF^$"
                End If
                If nodi.Rows(dr).Item("A_In4") = True Then
                    rigo = rigo + "ON^$"
                Else
                    rigo = rigo + "OFF^$"
                End If

                ' The four alarms and the two outputs may be null. A null is written as NNN, so
                ' each of these six positions is always present in the node line.
                If Not IsDBNull(nodi.Rows(dr).Item("Allarme_1")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Allarme_1")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If
                If Not IsDBNull(nodi.Rows(dr).Item("Allarme_2")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Allarme_2")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If
                If Not IsDBNull(nodi.Rows(dr).Item("Allarme_3")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Allarme_3")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If
                If Not IsDBNull(nodi.Rows(dr).Item("Allarme_4")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Allarme_4")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(nodi.Rows(dr).Item("Out_1")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Out_1")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If
                If Not IsDBNull(nodi.Rows(dr).Item("Out_2")) Then
                    rigo = rigo + (nodi.Rows(dr).Item("Out_2")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If
                ' The node line goes out before its peripheral block, so a reader meets each node
                ' first and then its PERIFERICHE count and lines.
                miofile.WriteLine(rigo)

                ' salva le perifriche del nodo
                Dim periferiche As DataTable = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(nodi.Rows(dr).Item("ID_Nodo"))
                ' Peripherals are selected by ID_Nodo, but the file carries only the node's
                ' Numero. The link between a node and its peripherals in the file is therefore
                ' positional: the block follows its node line.
                miofile.WriteLine("PERIFERICHE" & Format(periferiche.Rows.Count))
                If periferiche.Rows.Count > 0 Then
                    For i = 0 To periferiche.Rows.Count - 1
                        ' The node's band depends only on dr, yet it is recomputed for each
                        ' peripheral. avanzamento is assigned only inside this loop, so it keeps
                        ' the last band end reached here, and the later sections continue from
                        ' that value.
                        avanzamento_precedente = passo_percentuale * dr
                        avanzamento = passo_percentuale * (dr + 1)
                        ' A peripheral line is Numero$Tipo^$ followed by Descrizione, Classe,
                        ' Attuatore and Seriale, each written as NNN when null. Tipo is joined
                        ' with + and is read without a null check.
                        rigo = Format(periferiche.Rows(i).Item("Numero")) & "$"
                        rigo = rigo + periferiche.Rows(i).Item("Tipo") + "^$"
                        If Not IsDBNull(periferiche.Rows(i).Item("Descrizione")) Then
                            rigo = rigo + (periferiche.Rows(i).Item("Descrizione")) + "^$"
                        Else
                            rigo = rigo + "NNN^$"
                        End If

                        If Not IsDBNull(periferiche.Rows(i).Item("Classe")) Then
                            rigo = rigo + (periferiche.Rows(i).Item("Classe")) + "^$"
                        Else
                            rigo = rigo + "NNN^$"
                        End If

                        If Not IsDBNull(periferiche.Rows(i).Item("Attuatore")) Then
                            rigo = rigo & Format(periferiche.Rows(i).Item("Attuatore")) & "^$"
                        Else
                            rigo = rigo + "NNN^$"
                        End If

                        If Not IsDBNull(periferiche.Rows(i).Item("Seriale")) Then
                            rigo = rigo & Format(periferiche.Rows(i).Item("Seriale")) & "^$"
                        Else
                            rigo = rigo + "NNN^$"
                        End If

                        miofile.WriteLine(rigo)

                        ' salva le azioni della periferica
                        Dim azioni As DataTable = AzioneTableAdapter.Azioni_della_Periferica(periferiche.Rows(i).Item("ID_Periferiche"))
                        ' Each peripheral's actions come straight after its line: AZIONI plus the
                        ' count, then one line per action.
                        miofile.WriteLine("AZIONI" & Format(azioni.Rows.Count))
                        If azioni.Rows.Count > 0 Then
                            For v = 0 To azioni.Rows.Count - 1
                                ' Actions are numbered 1, 2, 3 and so on by position (v + 1), not
                                ' by a stored key. Nodo is written unconditionally, while
                                ' Periferica, Dato_H and Dato_L fall back to NNN.
                                rigo = Format(v + 1) & "$"

                                rigo = rigo & Format(azioni.Rows(v).Item("Nodo")) & "^$"

                                If Not IsDBNull(azioni.Rows(v).Item("Periferica")) Then
                                    rigo = rigo & Format(azioni.Rows(v).Item("Periferica")) & "^$"
                                Else
                                    rigo = rigo + "NNN^$"
                                End If
                                If Not IsDBNull(azioni.Rows(v).Item("Dato_H")) Then
                                    rigo = rigo & Format(azioni.Rows(v).Item("Dato_H")) & "^$"
                                Else
                                    rigo = rigo + "NNN^$"
                                End If
                                If Not IsDBNull(azioni.Rows(v).Item("Dato_L")) Then
                                    rigo = rigo & Format(azioni.Rows(v).Item("Dato_L")) & "^$"
                                Else
                                    rigo = rigo + "NNN^$"
                                End If

                                miofile.WriteLine(rigo)
                            Next
                        End If
                        ' Moves the bar inside the node's band according to i out of the
                        ' peripheral count. A node with no peripherals makes no call.
                        Aggiorna_Barra(Barra_parameter, avanzamento_precedente, avanzamento, i, periferiche.Rows.Count)
                    Next
                End If

            Next
        End If

        ' salva previsione orario accessi
        miofile.WriteLine("ORARIO5")
        ' The five profiles take the next 5 percent of the bar. With 4 nodes, the bar goes from 80
        ' to 85.
        avanzamento_precedente = avanzamento
        avanzamento = avanzamento + 5

        ' Exactly five profile lines are written, matching the literal ORARIO5 tag. When d_table
        ' has fewer than five rows, the extra profiles keep their default values.
        For dr = 0 To 4

            ' Slots 6 to 61 are reset to 0 for every profile, so values from the previous profile
            ' never carry over. Slots 62 to 70 are set to 255 but lie outside the output loop.
            For i = 6 To 61
                d_array(i) = 0
            Next
            For i = 62 To 70
                d_array(i) = 255
            Next

            rigo = Format(dr + 1) & "$"
            ' inserisce i valori dell'orario per nel database nella posizione corretta
            If dr <= d_table.Rows.Count - 1 Then
                If Not IsDBNull(d_table.Rows(dr).Item("Lunedi_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 6, d_table.Rows(dr).Item("Lunedi_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Lunedi_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 8, d_table.Rows(dr).Item("Lunedi_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Lunedi_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 10, d_table.Rows(dr).Item("Lunedi_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Lunedi_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 12, d_table.Rows(dr).Item("Lunedi_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Martedi_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 14, d_table.Rows(dr).Item("Martedi_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Martedi_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 16, d_table.Rows(dr).Item("Martedi_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Martedi_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 18, d_table.Rows(dr).Item("Martedi_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Martedi_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 20, d_table.Rows(dr).Item("Martedi_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Mercoledi_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 22, d_table.Rows(dr).Item("Mercoledi_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Mercoledi_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 24, d_table.Rows(dr).Item("Mercoledi_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Mercoledi_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 26, d_table.Rows(dr).Item("Mercoledi_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Mercoledi_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 28, d_table.Rows(dr).Item("Mercoledi_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Giovedi_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 30, d_table.Rows(dr).Item("Giovedi_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Giovedi_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 32, d_table.Rows(dr).Item("Giovedi_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Giovedi_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 34, d_table.Rows(dr).Item("Giovedi_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Giovedi_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 36, d_table.Rows(dr).Item("Giovedi_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Venerdi_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 38, d_table.Rows(dr).Item("Venerdi_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Venerdi_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 40, d_table.Rows(dr).Item("Venerdi_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Venerdi_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 42, d_table.Rows(dr).Item("Venerdi_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Venerdi_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 44, d_table.Rows(dr).Item("Venerdi_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Sabato_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 46, d_table.Rows(dr).Item("Sabato_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Sabato_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 48, d_table.Rows(dr).Item("Sabato_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Sabato_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 50, d_table.Rows(dr).Item("Sabato_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Sabato_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 52, d_table.Rows(dr).Item("Sabato_uscita"))
                End If

                If Not IsDBNull(d_table.Rows(dr).Item("Domenica_entrata")) Then
                    Inserisci_giorno_profilo(d_array, 54, d_table.Rows(dr).Item("Domenica_entrata"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Domenica_pausa")) Then
                    Inserisci_giorno_profilo(d_array, 56, d_table.Rows(dr).Item("Domenica_pausa"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Domenica_rientro")) Then
                    Inserisci_giorno_profilo(d_array, 58, d_table.Rows(dr).Item("Domenica_rientro"))
                End If
                If Not IsDBNull(d_table.Rows(dr).Item("Domenica_uscita")) Then
                    Inserisci_giorno_profilo(d_array, 60, d_table.Rows(dr).Item("Domenica_uscita"))
                End If

            End If

            ' compone la stringa da scrivere nel file di progetto
            For i = 6 To 61
                ' Slots are written in pairs: the even slot is followed by ":" and the odd slot by
                ' "^$". If slot 6 holds 8 and slot 7 holds 30, the line gains "8:30^$". An empty
                ' profile is its number and "$" followed by "0:0^$" repeated 28 times.
                If i Mod 2 <> 0 Then
                    rigo = rigo + Format(d_array(i)) + "^$"
                Else
                    rigo = rigo + Format(d_array(i)) + ":"
                End If
            Next
            miofile.WriteLine(rigo)
            ' Passes dr out of 4 rather than out of 5, matching the loop's 0 to 4 range.
            Aggiorna_Barra(Barra_parameter, avanzamento_precedente, avanzamento, dr, 4)

        Next
        ' The count written here is the number of rows returned by Scenari_in_UsoGetData.
        miofile.WriteLine("SCENARI" & Format(scenario1.Rows.Count))
        If scenario1.Rows.Count > 0 Then
            ' Scenarios take the next 10 percent of the bar, but only when at least one scenario
            ' exists.
            avanzamento_precedente = avanzamento
            avanzamento = avanzamento + 10
            For dr = 0 To scenario1.Rows.Count - 1
                rigo = Format(scenario1.Rows(dr).Item("Numero")) + "$"

                ' Tipo is compared as text with "Non in Uso". Only that case takes the short
                ' branch; every other scenario builds the full line below.
                If scenario1.Rows(dr).Item("Tipo") = "Non in Uso" Then
                    ' scenario non in uso
                    rigo = rigo & "NONUSE^$"
                Else

                    ' A full scenario line is Numero$Tipo^$, then Time or NNN, Web or NNN,
                    ' Descrizione, Password-ON/OFF, Badge-ON/OFF, Orario, the seven Set flags as
                    ' ON/OFF, and Sede. Descrizione, Orario and Sede become NNN when null, while
                    ' the boolean columns are read without a null check.
                    rigo = rigo & Format(scenario1.Rows(dr).Item("Tipo")) + "^$"

                    If scenario1.Rows(dr).Item("Time") = True Then
                        rigo = rigo & "Time^$"
                    Else
                        rigo = rigo & "NNN^$"
                    End If
                    If scenario1.Rows(dr).Item("Web") = True Then
                        rigo = rigo + "Web^$"
                    Else
                        rigo = rigo + "NNN^$"
                    End If


                    ' legge i dati dello scenario
                    If Not IsDBNull(scenario1.Rows(dr).Item("Descrizione")) Then
                        rigo = rigo + Format(scenario1.Rows(dr).Item("Descrizione")) & "^$"
                    Else
                        rigo = rigo + "NNN^$"
                    End If

                    If scenario1.Rows(dr).Item("Password") = True Then
                        rigo = rigo + "Password-ON^$"
                    Else
                        rigo = rigo + "Password-OFF^$"
                    End If

                    If scenario1.Rows(dr).Item("Abilita_Badge") = True Then
                        rigo = rigo + "Badge-ON^$"
                    Else
                        rigo = rigo + "Badge-OFF^$"
                    End If

                    If Not IsDBNull(scenario1.Rows(dr).Item("Orario")) Then
                        rigo = rigo & Format(scenario1.Rows(dr).Item("Orario")) + "^$"
                    Else
                        rigo = rigo + "NNN^$"
                    End If

                    If scenario1.Rows(dr).Item("Set1") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set2") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set3") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set4") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set5") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set6") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If
                    If scenario1.Rows(dr).Item("Set7") = True Then
                        rigo = rigo + "ON^$"
                    Else
                        rigo = rigo + "OFF^$"
                    End If

                    If Not IsDBNull(scenario1.Rows(dr).Item("Sede")) Then
                        rigo = rigo & Format(scenario1.Rows(dr).Item("Sede")) + "^$"
                    Else
                        rigo = rigo + "NNN^$"
                    End If

                    miofile.WriteLine(rigo)

                    ' salva le azioni dello scenario
                    Dim azioni_scena As DataTable = Elenco_ScenariTableAdapter.GetData_Azioni_Scenario(scenario1.Rows(dr).Item("ID_Scenari"))
                    ' The scenario's actions are fetched by ID_Scenari and written after the
                    ' scenario line under AZIONISCE. They use the same Nodo, Periferica, Dato_H,
                    ' Dato_L layout as peripheral actions and are numbered by position.
                    miofile.WriteLine("AZIONISCE" & Format(azioni_scena.Rows.Count))
                    If azioni_scena.Rows.Count > 0 Then
                        For v = 0 To azioni_scena.Rows.Count - 1
                            rigo = Format(v + 1) & "$"

                            rigo = rigo & Format(azioni_scena.Rows(v).Item("Nodo")) & "^$"

                            If Not IsDBNull(azioni_scena.Rows(v).Item("Periferica")) Then
                                rigo = rigo & Format(azioni_scena.Rows(v).Item("Periferica")) & "^$"
                            Else
                                rigo = rigo + "NNN^$"
                            End If
                            If Not IsDBNull(azioni_scena.Rows(v).Item("Dato_H")) Then
                                rigo = rigo & Format(azioni_scena.Rows(v).Item("Dato_H")) & "^$"
                            Else
                                rigo = rigo + "NNN^$"
                            End If
                            If Not IsDBNull(azioni_scena.Rows(v).Item("Dato_L")) Then
                                rigo = rigo & Format(azioni_scena.Rows(v).Item("Dato_L")) & "^$"
                            Else
                                rigo = rigo + "NNN^$"
                            End If

                            miofile.WriteLine(rigo)

                        Next
                    End If

                End If
                ' Called for every scenario row, so the bar moves through its 10 percent band by
                ' dr out of the scenario count.
                Aggiorna_Barra(Barra_parameter, avanzamento_precedente, avanzamento, dr, scenario1.Rows.Count)
            Next
        End If

        ' salva le azioni sinottico
        ' crea il datatable per contenere le azioni sinottico lette
        Dim a_sino1 As DataTable = Azioni_SinotticoTableAdapter.GetData()
        ' Synoptic actions take the last 5 percent of the bar. A line is built only when Classe is
        ' not null, while the SINOTTICO count comes from the full table.
        miofile.WriteLine("SINOTTICO" & Format(a_sino1.Rows.Count))
        If a_sino1.Rows.Count > 0 Then
            avanzamento_precedente = avanzamento
            avanzamento = avanzamento + 5
            For dr = 0 To a_sino1.Rows.Count - 1
                ' A synoptic line is the position number$Classe^$, then Password-ON/OFF,
                ' Badge-ON/OFF, Nodo, Periferica (NNN when null) and N_Nodo_App, each ending in
                ' ^$.
                rigo = Format(dr + 1) & "$"
                If Not IsDBNull(a_sino1.Rows(dr).Item("Classe")) Then
                    rigo = rigo + (a_sino1.Rows(dr).Item("Classe")) + "^$"

                    If a_sino1.Rows(dr).Item("Password") = True Then
                        rigo = rigo + "Password-ON^$"
                    Else
                        rigo = rigo + "Password-OFF^$"
                    End If

                    If a_sino1.Rows(dr).Item("Abilita_Badge") = True Then
                        rigo = rigo + "Badge-ON^$"
                    Else
                        rigo = rigo + "Badge-OFF^$"
                    End If

                    rigo = rigo & Format(a_sino1.Rows(dr).Item("Nodo")) & "^$"
                    If Not IsDBNull(a_sino1.Rows(dr).Item("Periferica")) Then
                        rigo = rigo & Format(a_sino1.Rows(dr).Item("Periferica")) & "^$"
                    Else
                        rigo = rigo + "NNN^$"
                    End If
                    rigo = rigo & Format(a_sino1.Rows(dr).Item("N_Nodo_App")) & "^$"

                    miofile.WriteLine(rigo)
                End If
                Aggiorna_Barra(Barra_parameter, avanzamento_precedente, avanzamento, dr, a_sino1.Rows.Count)
            Next dr
        End If

        ' legge gli ingressi Sicurezza
        miofile.WriteLine("INGRESSI-SIC" & Format(ingresso.Rows.Count))
        ' Security inputs and sectors share one layout. Ingresso or Settore is the leading field,
        ' followed by Descrizione, Periferica and Nodo, with NNN for nulls. Neither section moves
        ' the progress bar.
        If ingresso.Rows.Count > 0 Then
            For dr = 0 To ingresso.Rows.Count - 1
                rigo = Format(ingresso.Rows(dr).Item("Ingresso")) + "$"

                If Not IsDBNull(ingresso.Rows(dr).Item("Descrizione")) Then
                    rigo = rigo + ingresso.Rows(dr).Item("Descrizione") + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If


                If Not IsDBNull(ingresso.Rows(dr).Item("Periferica")) Then
                    rigo = rigo + Format(ingresso.Rows(dr).Item("Periferica")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(ingresso.Rows(dr).Item("Nodo")) Then
                    rigo = rigo + Format(ingresso.Rows(dr).Item("Nodo")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                miofile.WriteLine(rigo)

            Next
        End If

        ' legge i settori Sicurezza
        miofile.WriteLine("SETTORI-SIC" & Format(settore.Rows.Count))
        If settore.Rows.Count > 0 Then
            For dr = 0 To settore.Rows.Count - 1
                rigo = Format(settore.Rows(dr).Item("Settore")) + "$"

                If Not IsDBNull(settore.Rows(dr).Item("Descrizione")) Then
                    rigo = rigo + settore.Rows(dr).Item("Descrizione") + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(settore.Rows(dr).Item("Periferica")) Then
                    rigo = rigo + Format(settore.Rows(dr).Item("Periferica")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(settore.Rows(dr).Item("Nodo")) Then
                    rigo = rigo + Format(settore.Rows(dr).Item("Nodo")) + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                miofile.WriteLine(rigo)

            Next
        End If

        ' legge i parametri per web server
        miofile.WriteLine("SET-WEB" & Format(sede_web.Rows.Count))
        ' Writes one SET-WEB line per site row, numbered by position. Booleans in this section are
        ' written as 1 or 0 instead of ON/OFF.
        If sede_web.Rows.Count > 0 Then
            For dr = 0 To sede_web.Rows.Count - 1

                ' azzera il buffer
                For contatore = 0 To 15
                    ' The 16-byte password buffer starts as all 255, which pads the positions a
                    ' shorter password leaves unused.
                    d_array(contatore) = 255
                Next

                ' legge i dati della macchina
                rigo = Format(dr + 1) + "$"

                If Not IsDBNull(sede_web.Rows(dr).Item("IP_Provaider_posta")) Then
                    rigo = rigo + sede_web.Rows(dr).Item("IP_Provaider_posta") + "^$"
                Else
                    rigo = rigo & "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Porta_posta")) Then
                    rigo = rigo + sede_web.Rows(dr).Item("Porta_posta") + "^$"
                Else
                    rigo = rigo & "NNN^$"
                End If

                If sede_web.Rows(dr).Item("Accesso_autenticato") = True Then
                    rigo = rigo + "1^$"
                Else
                    rigo = rigo + "0^$"
                End If

                If sede_web.Rows(dr).Item("Notifiche_allarmi") = True Then
                    rigo = rigo + "1^$"
                Else
                    rigo = rigo + "0^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("User_posta")) Then
                    rigo = rigo + sede_web.Rows(dr).Item("User_posta") + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Pw_posta")) Then
                    ' Copies at most 16 characters as character codes from Asc. The guard stops at
                    ' the password length, so a 3-character password fills slots 0-2 and leaves
                    ' 3-15 at 255, and characters after the 16th are dropped.
                    For contatore = 0 To 15
                        If Not contatore > Len(sede_web.Rows(dr).Item("Pw_posta")) - 1 Then
                            d_array(contatore) = Asc(sede_web.Rows(dr).Item("Pw_posta")(contatore))
                        End If
                    Next
                End If
                ' The 16 codes are written separated by "^", with "^$" after the last one. A
                ' password "ab" therefore appears as "97^98^" followed by fourteen 255 values, the
                ' last ending in "^$".
                For contatore = 0 To 15
                    If contatore < 15 Then
                        rigo = rigo + Format(d_array(contatore)) + "^"
                    Else
                        rigo = rigo + Format(d_array(contatore)) + "^$"
                    End If
                Next


                If Not IsDBNull(sede_web.Rows(dr).Item("Mittente_nome")) Then
                    rigo = rigo + sede_web.Rows(dr).Item("Mittente_nome") + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Mittente_indirizzo")) Then
                    rigo = rigo + sede_web.Rows(dr).Item("Mittente_indirizzo") + "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If sede_web.Rows(dr).Item("Lan_allarmi") = True Then
                    rigo = rigo + "1^$"
                Else
                    rigo = rigo + "0^$"
                End If

                If sede_web.Rows(dr).Item("Rele_master") = True Then
                    rigo = rigo + "1^$"
                Else
                    rigo = rigo + "0^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Nodo_master_AL")) Then
                    ' The master alarm fields, the SIC node and peripheral, Sede and Com go
                    ' through ToString, so any column type is written in its default text form,
                    ' and nulls become NNN.
                    rigo = rigo & sede_web.Rows(dr).Item("Nodo_master_AL").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Periferica_master_AL")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("Periferica_master_AL").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Dato_H_master_AL")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("Dato_H_master_AL").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Dato_L_master_AL")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("Dato_L_master_AL").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                ' legge ed elabora
                If Not IsDBNull(sede_web.Rows(dr).Item("SIC_Abinata_Nodo")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("SIC_Abinata_Nodo").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("SIC_Abinata_Periferica")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("SIC_Abinata_Periferica").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If


                If Not IsDBNull(sede_web.Rows(dr).Item("Sede")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("Sede").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                If Not IsDBNull(sede_web.Rows(dr).Item("Com")) Then
                    rigo = rigo & sede_web.Rows(dr).Item("Com").ToString() & "^$"
                Else
                    rigo = rigo + "NNN^$"
                End If

                miofile.WriteLine(rigo)

            Next
        End If

        ' The file ends with three plain lines: user, application and date. An empty text box is
        ' written as "--" so the user and application lines are never blank.
        If Len(Utente_proget.Text) = 0 Then
            miofile.WriteLine("--")
        Else
            miofile.WriteLine(Utente_proget.Text)
        End If
        If Len(Applicazione_proget.Text) = 0 Then
            miofile.WriteLine("--")
        Else
            miofile.WriteLine(Applicazione_proget.Text)
        End If
        ' Today's date is put into Data_proget before it is written, so the file and the form show
        ' the same value.
        Data_proget.Text = Today
        miofile.WriteLine(Data_proget.Text)
        ' Flush and Close commit the text before the form state changes. An error raised here
        ' still goes to errore.
        miofile.Flush()
        miofile.Close()

        ' Reached only after a full write: the database is marked as no longer modified, and the
        ' label sums up user, application and date.
        modifica_database = False
        Panel_Progetto.Visible = False
        Label_progetto.Text = Utente_proget.Text & " - " & Applicazione_proget.Text & " - " & Data_proget.Text

' Shared exit for three paths: the bad-name jump, normal completion, and the error path through
' Resume. It hides the panel and the bar and moves focus to Esci.
errore_return:
        Panel_Progetto.Visible = False
        Barra_parameter.Visible = False
        Esci.Focus()
        Exit Sub

' Closes the writer when it exists, releasing the file, then shows the error text. Resume
' errore_return clears the error state and runs the common cleanup.
errore:
        If Not miofile Is Nothing Then miofile.Close()
        MsgBox(Err.Description)
        Resume errore_return

    End Sub
End Class
