' Reads weekly access-time profiles from a node over the serial port, either directly or relayed
' through a master, and shows them in a grid. Leggi_Profilo_Orario_Accessi asks for confirmation,
' opens porta_rs232 and requests five blocks at addresses 64 apart, one at a time. It turns each
' reply into one header row plus seven weekday rows of hh:mm text in Tab_DBase_Oraritemporanee.
' Only after all five blocks arrive is the table handed to Carica_lista_Profilo_orario, which
' binds it to Lista_profili_orari and swaps button visibility; ButtonChiudiProfiliorario_Click
' reverses that swap. The CellPainting handler colours each row by the text in its Numero_Profilo
' cell.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Richiesta picks the direct "Nodo-Nodo" path or the relayed "Master-Nodo" path; any other
    ''' value sends nothing and goes straight to the cleanup at chiudi. Numero_nodo is written into
    ''' every request frame.
    ''' </summary>
    Private Sub Leggi_Profilo_Orario_Accessi(ByVal Richiesta As String, ByVal Numero_nodo As Integer)


        ' Any run-time error shows its message and resumes at chiudi, so the port is still closed
        ' and the progress controls hidden.
        On Error GoTo Errore
        ' Reused as the outgoing frame for every request; at most its first 8 bytes are ever sent.
        Dim Buffer_ritorno(100) As Byte
        ' The table is rebuilt on every call, so rows from a read that stopped part way are
        ' never shown or reused.
        Tab_DBase_Oraritemporanee = New DataTable

        Dim Indice_indirizzamento_Bassa, Indice_indirizzamento_Alta As Byte
        Dim MioIndirizzo As Integer

        Dim newRow As DataRow

        ' Five text columns: the first holds either a block label or a weekday name, and the other
        ' four hold hh:mm strings or the "__:__" placeholder.
        Dim Colonna As New DataColumn
        Colonna.DataType = Type.GetType("System.String")
        Colonna.ColumnName = "Numero_Profilo"
        Tab_DBase_Oraritemporanee.Columns.Add(Colonna)

        Colonna = New DataColumn
        Colonna.DataType = Type.GetType("System.String")
        Colonna.ColumnName = "Entrata1"
        Tab_DBase_Oraritemporanee.Columns.Add(Colonna)

        Colonna = New DataColumn
        Colonna.DataType = Type.GetType("System.String")
        Colonna.ColumnName = "Uscita1"
        Tab_DBase_Oraritemporanee.Columns.Add(Colonna)

        Colonna = New DataColumn
        Colonna.DataType = Type.GetType("System.String")
        Colonna.ColumnName = "Entrata2"
        Tab_DBase_Oraritemporanee.Columns.Add(Colonna)

        Colonna = New DataColumn
        Colonna.DataType = Type.GetType("System.String")
        Colonna.ColumnName = "Uscita2"
        Tab_DBase_Oraritemporanee.Columns.Add(Colonna)

        Label_Profili_orari.Text = "Profili Orari Accessi Nodo - " & Format(Numero_nodo, "")
        Dim Check_sum As Byte
        ' vbDefaultButton2 makes No the default, so pressing Enter cancels. After No, control
        ' falls through to chiudi, which closes the port if it happens to be open.
        Select Case MsgBox("ATTENZIONE !!!! Vuoi Prelevare i Dati ?", vbYesNo + vbQuestion + vbDefaultButton2, "Decidi")
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            Case vbYes
                ' The port is opened here only if it is closed, but chiudi closes it in every
                ' case.
                If porta_rs232.IsOpen = False Then
                    porta_rs232.Open()
                End If

                Select Case Richiesta
                    Case "Nodo-Nodo"
                        Barra_par.Value = 0
                        Barra_par.Visible = True
                        Label_app_tx_rx.Visible = True
                        Label_app_tx_rx.Text = "Ricevi Dati !! "
                        ' Before any profile is requested, the presence check must succeed and the
                        ' first two reply bytes must be Nodo_selezionato and 4. Note that the
                        ' request frames carry Numero_nodo, not Nodo_selezionato.
                        If presenza_rs232_nodo(Nodo_selezionato) = False Then
                            MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                            GoTo chiudi
                        Else
                            If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                                MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                                GoTo chiudi
                            End If

                        End If

                        Aggiorna_Barra(Barra_par, 0, 100, 100, 100)
                        For Contatore = 0 To 4
                            ' Block addresses step by 64 and are split into high and low bytes.
                            ' For example, Contatore 0 gives 31168, so high = Int(121.75) = 121
                            ' and low = 192; Contatore 1 gives 31232, so high 122 and low 0.
                            MioIndirizzo = 31168 + 0 * 256 + Contatore * 64
                            Indice_indirizzamento_Alta = Int(MioIndirizzo / 256)
                            Indice_indirizzamento_Bassa = MioIndirizzo Mod 256
                            Buffer_ritorno(0) = Numero_nodo
                            Buffer_ritorno(1) = 7
                            Buffer_ritorno(2) = 140
                            Buffer_ritorno(3) = 64
                            Buffer_ritorno(4) = Indice_indirizzamento_Alta
                            Buffer_ritorno(5) = Indice_indirizzamento_Bassa
                            ' Byte 6 of the frame is the XOR of bytes 0 to 5, so every byte before
                            ' it must be set first.
                            Check_sum = 0
                            For Indice_frame = 0 To 5
                                Check_sum = Check_sum Xor Buffer_ritorno(Indice_frame)
                            Next
                            Buffer_ritorno(6) = Check_sum
                            ' Stale input is dropped so the reply read from Var_instring belongs
                            ' to this request.
                            porta_rs232.DiscardInBuffer()
                            porta_rs232.Write(Buffer_ritorno, 0, 7)
                            ' If any block fails, the whole read is abandoned. The partly filled
                            ' table is never passed to Carica_lista_Profilo_orario.
                            If presenza_rs232(67, 5) = False Then
                                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                                GoTo chiudi
                            End If

                            newRow = Tab_DBase_Oraritemporanee.NewRow()
                            ' Blocks 0 to 3 are labelled "Proflo ID 1" to "Proflo ID 4" and block
                            ' 4 "Disabilitato", so a full read yields 5 × 8 = 40 rows.
                            If Contatore <= 3 Then
                                newRow("Numero_Profilo") = "Proflo ID " & Format(Contatore + 1, "")
                            Else
                                newRow("Numero_Profilo") = "Disabilitato"
                            End If
                            Tab_DBase_Oraritemporanee.Rows.Add(newRow)
                            For i = 0 To 6
                                newRow = Tab_DBase_Oraritemporanee.NewRow()
                                Select Case i
                                    Case 0
                                        newRow("Numero_Profilo") = "Lunedi"
                                    Case 1
                                        newRow("Numero_Profilo") = "Martedi"
                                    Case 2
                                        newRow("Numero_Profilo") = "Mercoledi"
                                    Case 3
                                        newRow("Numero_Profilo") = "Giovedi"
                                    Case 4
                                        newRow("Numero_Profilo") = "Venerdi"
                                    Case 5
                                        newRow("Numero_Profilo") = "Sabato"
                                    Case 6
                                        newRow("Numero_Profilo") = "Domenica"
                                End Select

                                ' Day i uses eight reply bytes starting at 2 + i*8, as hour/minute
                                ' pairs for Entrata1, Uscita1, Entrata2 and Uscita2. For example,
                                ' bytes 8 and 30 become "08:30". If either byte of a pair is 255,
                                ' the field shows "__:__". Sunday (i = 6) reads up to index 57.
                                If Var_instring(2 + i * 8) <> 255 And Var_instring(3 + i * 8) <> 255 Then
                                    newRow("Entrata1") = Format(Var_instring(2 + i * 8), "00") & ":" & Format(Var_instring(3 + i * 8), "00")
                                Else
                                    newRow("Entrata1") = "__:__"
                                End If
                                If Var_instring(4 + i * 8) <> 255 And Var_instring(5 + i * 8) <> 255 Then
                                    newRow("Uscita1") = Format(Var_instring(4 + i * 8), "00") & ":" & Format(Var_instring(5 + i * 8), "00")
                                Else
                                    newRow("Uscita1") = "__:__"
                                End If
                                If Var_instring(6 + i * 8) <> 255 And Var_instring(7 + i * 8) <> 255 Then
                                    newRow("Entrata2") = Format(Var_instring(6 + i * 8), "00") & ":" & Format(Var_instring(7 + i * 8), "00")
                                Else
                                    newRow("Entrata2") = "__:__"
                                End If
                                If Var_instring(8 + i * 8) <> 255 And Var_instring(9 + i * 8) <> 255 Then
                                    newRow("Uscita2") = Format(Var_instring(8 + i * 8), "00") & ":" & Format(Var_instring(9 + i * 8), "00")
                                Else
                                    newRow("Uscita2") = "__:__"
                                End If
                                Tab_DBase_Oraritemporanee.Rows.Add(newRow)
                            Next
                        Next

                        ' Reached only when all five blocks have been received and parsed.
                        Carica_lista_Profilo_orario(Tab_DBase_Oraritemporanee)
                    Case "Master-Nodo"
                        Barra_par.Value = 0
                        Barra_par.Visible = True
                        Label_app_tx_rx.Visible = True
                        Label_app_tx_rx.Text = "Ricevi Dati !! "

                        ' The master handshake is a single byte. Its reply must begin with 250 and
                        ' 3, otherwise nothing is requested.
                        Buffer_ritorno(0) = 102
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Buffer_ritorno, 0, 1)
                        If presenza_rs232(3, 5) = False Then
                            MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                            GoTo chiudi
                        Else
                            If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                                MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                                GoTo chiudi
                            End If
                        End If
                        Aggiorna_Barra(Barra_par, 0, 100, 100, 100)
                        For Contatore = 0 To 4
                            MioIndirizzo = 31168 + 0 * 256 + Contatore * 64
                            Indice_indirizzamento_Alta = Int(MioIndirizzo / 256)
                            Indice_indirizzamento_Bassa = MioIndirizzo Mod 256
                            ' Unlike the direct frame, this 8-byte frame has no checksum. The node
                            ' number sits at byte 4, the value 64 at byte 5 and the address at
                            ' bytes 6 and 7.
                            Buffer_ritorno(0) = 253
                            Buffer_ritorno(1) = 8
                            Buffer_ritorno(2) = 250
                            Buffer_ritorno(3) = 180
                            Buffer_ritorno(4) = Numero_nodo
                            Buffer_ritorno(5) = 64
                            Buffer_ritorno(6) = Indice_indirizzamento_Alta
                            Buffer_ritorno(7) = Indice_indirizzamento_Bassa
                            porta_rs232.DiscardInBuffer()
                            porta_rs232.Write(Buffer_ritorno, 0, 8)
                            If presenza_rs232(72, 5) = False Then
                                MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                                GoTo chiudi
                            End If
                            newRow = Tab_DBase_Oraritemporanee.NewRow()
                            If Contatore <= 3 Then
                                newRow("Numero_Profilo") = "Proflo ID " & Format(Contatore + 1, "")
                            Else
                                newRow("Numero_Profilo") = "Disabilitato"
                            End If

                            Tab_DBase_Oraritemporanee.Rows.Add(newRow)
                            For i = 0 To 6
                                newRow = Tab_DBase_Oraritemporanee.NewRow()
                                Select Case i
                                    Case 0
                                        newRow("Numero_Profilo") = "Lunedi"
                                    Case 1
                                        newRow("Numero_Profilo") = "Martedi"
                                    Case 2
                                        newRow("Numero_Profilo") = "Mercoledi"
                                    Case 3
                                        newRow("Numero_Profilo") = "Giovedi"
                                    Case 4
                                        newRow("Numero_Profilo") = "Venerdi"
                                    Case 5
                                        newRow("Numero_Profilo") = "Sabato"
                                    Case 6
                                        newRow("Numero_Profilo") = "Domenica"
                                End Select
                                ' The relayed reply places the day fields five bytes later than
                                ' the direct one. Day i reads bytes 7 + i*8 to 14 + i*8, so Sunday
                                ' reads up to index 62. The 255 placeholder rule is the same.
                                If Var_instring(7 + i * 8) <> 255 And Var_instring(8 + i * 8) <> 255 Then
                                    newRow("Entrata1") = Format(Var_instring(7 + i * 8), "00") & ":" & Format(Var_instring(8 + i * 8), "00")
                                Else
                                    newRow("Entrata1") = "__:__"
                                End If
                                If Var_instring(9 + i * 8) <> 255 And Var_instring(10 + i * 8) <> 255 Then
                                    newRow("Uscita1") = Format(Var_instring(9 + i * 8), "00") & ":" & Format(Var_instring(10 + i * 8), "00")
                                Else
                                    newRow("Uscita1") = "__:__"
                                End If
                                If Var_instring(11 + i * 8) <> 255 And Var_instring(12 + i * 8) <> 255 Then
                                    newRow("Entrata2") = Format(Var_instring(11 + i * 8), "00") & ":" & Format(Var_instring(12 + i * 8), "00")
                                Else
                                    newRow("Entrata2") = "__:__"
                                End If
                                If Var_instring(13 + i * 8) <> 255 And Var_instring(14 + i * 8) <> 255 Then
                                    newRow("Uscita2") = Format(Var_instring(13 + i * 8), "00") & ":" & Format(Var_instring(14 + i * 8), "00")
                                Else
                                    newRow("Uscita2") = "__:__"
                                End If
                                Tab_DBase_Oraritemporanee.Rows.Add(newRow)
                            Next
                        Next

                        Carica_lista_Profilo_orario(Tab_DBase_Oraritemporanee)
                End Select
        End Select

' Reached after success, cancel, communication failure or error, so the progress controls are
' always hidden and the port always closed here.
chiudi:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""

        If porta_rs232.IsOpen = True Then
            porta_rs232.Close()
        End If
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume chiudi

    End Sub


#Region "LISTA DEL PROFILO ORARIO"

    ''' <summary>
    ''' Restores the state that Carica_lista_Profilo_orario changed: the edit button comes back and
    ''' the grid and close button are hidden.
    ''' </summary>
    Private Sub ButtonChiudiProfiliorario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudiProfiliorario.Click
        Tasto_modifica_accessi.Visible = True
        Lista_profili_orari.Visible = False
        ButtonChiudiProfiliorario.Visible = False
    End Sub


    ''' <summary>
    ''' An empty table hides and unbinds the grid. Otherwise the table is bound and the columns are
    ''' laid out by name, so the five column names created in Leggi_Profilo_Orario_Accessi must
    ''' match.
    ''' </summary>
    Private Sub Carica_lista_Profilo_orario(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo Errores
        If Tab_Sinottico_nodo.Rows.Count > 0 Then
            Tasto_modifica_accessi.Visible = False
            ButtonChiudiProfiliorario.Location = New Point(513, 21)
            ButtonChiudiProfiliorario.Visible = True

            Lista_profili_orari.Location = New Point(120, 51)
            Lista_profili_orari.Size = New Size(416, 454)
            Lista_profili_orari.Visible = True

            Lista_profili_orari.DataSource = Tab_Sinottico_nodo
            ' Every bound column is made not sortable, so the header and weekday rows stay grouped
            ' in the order they were added.
            For i = 0 To (Lista_profili_orari.Columns.Count - 1)
                Lista_profili_orari.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Lista_profili_orari.RowTemplate.Height = 20
            Next
            ' Display order and widths are fixed by column name, whatever order the binding
            ' created.
            Lista_profili_orari.Columns("Numero_Profilo").DisplayIndex = 0
            Lista_profili_orari.Columns("Entrata1").DisplayIndex = 1
            Lista_profili_orari.Columns("Uscita1").DisplayIndex = 2
            Lista_profili_orari.Columns("Entrata2").DisplayIndex = 3
            Lista_profili_orari.Columns("Uscita2").DisplayIndex = 4
            Lista_profili_orari.Columns("Numero_Profilo").Width = 130
            Lista_profili_orari.Columns("Entrata1").Width = 60
            Lista_profili_orari.Columns("Uscita1").Width = 60
            Lista_profili_orari.Columns("Entrata2").Width = 60
            Lista_profili_orari.Columns("Uscita2").Width = 60

        Else
            ' Clearing DataSource drops the grid's reference to any earlier table.
            Lista_profili_orari.Visible = False
            Lista_profili_orari.DataSource = Nothing
        End If
Fine:
        Exit Sub
Errores:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' The colour is chosen from the row's Numero_Profilo text and applied to whichever cell is
    ''' being painted, so the whole row takes the colour.
    ''' </summary>
    Private Sub Lista_profili_orari_CellPainting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Lista_profili_orari.CellPainting
        On Error GoTo Errore
        ' Header cells have index -1 and have no data row to inspect.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
            Exit Sub
        End If
        If Lista_profili_orari.Rows(e.RowIndex).Cells("Numero_Profilo") Is System.DBNull.Value Then
        Else
            ' Only the header row of the fifth block carries "Disabilitato", so only that row
            ' turns blue-violet.
            If Lista_profili_orari.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Disabilitato" Then
                e.CellStyle.ForeColor = Color.BlueViolet
            End If

            ' Sunday rows are drawn red and Saturday rows orange-red; the other weekdays keep the
            ' default colour.
            If Lista_profili_orari.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Domenica" Then
                e.CellStyle.ForeColor = Color.Red
            End If
            If Lista_profili_orari.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Sabato" Then
                e.CellStyle.ForeColor = Color.OrangeRed
            End If
        End If

Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


#End Region

End Class
