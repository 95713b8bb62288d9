' Fills two grids with action rows and loads a node's user profiles over the serial port.
' Carica_lista_master and Carica_lista_scenario bind a DataTable to Lista_Set_Master or
' Lista_Scenario and arrange its columns. They also add an unbound "Classe_imag" column, whose
' icon the CellFormatting handlers pick for each row from the hidden "Classe" value.
' Leggi_Profilo_Apparato asks for confirmation and opens porta_rs232. It then requests 250 pages
' of 64 bytes, either through the master or straight from the node, and reads each reply from
' Var_instring after presenza_rs232 succeeds. Each reply is decoded into eight rows of
' Tab_Profili_orari_temporanee, which goes to Carica_lista_Profilo once every page has arrived.
Imports System.IO

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows Panel_set_master at a fixed size even for an empty table, then binds the table. The
    ''' table must hold the columns ID_Azione_Scenario, Classe, Descrizione, Campo1, Abilita_Badge,
    ''' Campo2, Campo3 and SetTime. If one is missing, the name lookup raises an error, a message
    ''' box appears and the rest of the layout is skipped.
    ''' </summary>
    Private Sub Carica_lista_master(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo Errore
        ' A fresh column is built on every call but is added only when the grid has none named
        ' "Classe_imag", so repeated loads keep a single icon column.
        Dim colomnafig As New DataGridViewImageColumn
        Panel_set_master.Size = New System.Drawing.Size(633, 526)
        Panel_set_master.Visible = True

        If (Tab_Sinottico_nodo.Rows.Count > 0) Then
            colomnafig.HeaderText = "Settore"
            colomnafig.Name = "Classe_imag"
            colomnafig.ImageLayout = DataGridViewImageCellLayout.Zoom
            ' Binding generates one grid column per table column; the loop then makes every bound
            ' column non-sortable.
            Lista_Set_Master.DataSource = Tab_Sinottico_nodo
            For i As Integer = 0 To Lista_Set_Master.Columns.Count - 1
                Lista_Set_Master.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Lista_Set_Master.RowTemplate.Height = 20
            Next
            If Not Lista_Set_Master.Columns.Contains("Classe_imag") Then Lista_Set_Master.Columns.Add(colomnafig)
            ' DisplayIndex changes only the visual order. Classe is placed second but hidden
            ' below, so the icon column appears right after ID_Azione_Scenario.
            Lista_Set_Master.Columns("ID_Azione_Scenario").DisplayIndex = 0
            Lista_Set_Master.Columns("Classe").DisplayIndex = 1
            Lista_Set_Master.Columns("Classe_imag").DisplayIndex = 2
            Lista_Set_Master.Columns("Descrizione").DisplayIndex = 3
            Lista_Set_Master.Columns("Campo1").DisplayIndex = 4
            Lista_Set_Master.Columns("Abilita_Badge").DisplayIndex = 5
            Lista_Set_Master.Columns("Campo2").DisplayIndex = 6
            Lista_Set_Master.Columns("Campo3").DisplayIndex = 7
            Lista_Set_Master.Columns("SetTime").DisplayIndex = 8

            Lista_Set_Master.Columns("ID_Azione_Scenario").Width = 25
            ' Classe is hidden but must stay in the table, because both CellFormatting handlers
            ' read it to choose the icon.
            Lista_Set_Master.Columns("Classe").Visible = False
            Lista_Set_Master.Columns("Classe_imag").Width = 50
            Lista_Set_Master.Columns("Descrizione").Width = 80
            Lista_Set_Master.Columns("Campo1").Width = 90
            Lista_Set_Master.Columns("Abilita_Badge").Width = 75
            Lista_Set_Master.Columns("Campo2").Width = 80
            Lista_Set_Master.Columns("Campo3").Width = 80
            Lista_Set_Master.Columns("SetTime").Width = 150

        Else
            ' With zero rows the grid is unbound and no column layout is applied.
            Lista_Set_Master.DataSource = Nothing
        End If
Fine:
        Exit Sub
' Any runtime error in the layout is shown to the user and the sub ends at Fine without passing
' the error on.
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Same layout as Carica_lista_master, applied to Lista_Scenario, except that no panel is shown
    ''' or resized.
    ''' </summary>
    Private Sub Carica_lista_scenario(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo Errore
        Dim colomnafig As New DataGridViewImageColumn
        If (Tab_Sinottico_nodo.Rows.Count > 0) Then
            colomnafig.HeaderText = "Settore"
            colomnafig.Name = "Classe_imag"
            colomnafig.ImageLayout = DataGridViewImageCellLayout.Zoom
            Lista_Scenario.DataSource = Tab_Sinottico_nodo
            For i As Integer = 0 To Lista_Scenario.Columns.Count - 1
                Lista_Scenario.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                Lista_Scenario.RowTemplate.Height = 20
            Next
            If Not Lista_Scenario.Columns.Contains("Classe_imag") Then Lista_Scenario.Columns.Add(colomnafig)
            Lista_Scenario.Columns("ID_Azione_Scenario").DisplayIndex = 0
            Lista_Scenario.Columns("Classe").DisplayIndex = 1
            Lista_Scenario.Columns("Classe_imag").DisplayIndex = 2
            Lista_Scenario.Columns("Descrizione").DisplayIndex = 3
            Lista_Scenario.Columns("Campo1").DisplayIndex = 4
            Lista_Scenario.Columns("Abilita_Badge").DisplayIndex = 5
            Lista_Scenario.Columns("Campo2").DisplayIndex = 6
            Lista_Scenario.Columns("Campo3").DisplayIndex = 7
            Lista_Scenario.Columns("SetTime").DisplayIndex = 8

            Lista_Scenario.Columns("ID_Azione_Scenario").Width = 25
            Lista_Scenario.Columns("Classe").Visible = False
            Lista_Scenario.Columns("Classe_imag").Width = 50
            Lista_Scenario.Columns("Descrizione").Width = 80
            Lista_Scenario.Columns("Campo1").Width = 90
            Lista_Scenario.Columns("Abilita_Badge").Width = 75
            Lista_Scenario.Columns("Campo2").Width = 80
            Lista_Scenario.Columns("Campo3").Width = 80
            Lista_Scenario.Columns("SetTime").Width = 150

        Else
            Lista_Scenario.DataSource = Nothing
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Recolours the scenario grid while it is drawn. Every cell of a row whose Classe is not
    ''' "Azione-Scen" turns blue. Column 3 is a position in the Columns collection, not a
    ''' DisplayIndex; it turns green when Campo3 is "Time-OFF" and red for any other non-null
    ''' Campo3. For example, a row with Classe "Luce" and Campo3 "Time-ON" is blue, with red text in
    ''' column 3.
    ''' </summary>
    Private Sub Lista_Scenario_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Lista_Scenario.CellPainting
        On Error GoTo Errore
        ' Header cells have index -1 and no data row to read, so they are left as they are.
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then Exit Sub

        If Not IsDBNull(Lista_Scenario.Rows(e.RowIndex).Cells("Classe").Value) Then
            ' Rows with a null Classe, or with Classe "Azione-Scen", keep the default colours.
            If Lista_Scenario.Rows(e.RowIndex).Cells("Classe").Value <> "Azione-Scen" Then
                e.CellStyle.ForeColor = Color.Blue
                If Not IsDBNull(Lista_Scenario.Rows(e.RowIndex).Cells("Campo3").Value) Then
                    If Lista_Scenario.Rows(e.RowIndex).Cells("Campo3").Value = "Time-OFF" Then
                        If e.ColumnIndex = 3 Then
                            e.CellStyle.ForeColor = Color.Green
                        End If
                    Else
                        If e.ColumnIndex = 3 Then
                            e.CellStyle.ForeColor = Color.Red
                        End If
                    End If

                End If
            End If
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Fills the unbound icon column on each formatting pass by mapping the row's Classe text to an
    ''' image file. The image is loaded from disk every time a cell is formatted. The files are
    ''' looked up in Resources under the process's current working directory; a missing file raises
    ''' an error that is shown in a message box.
    ''' </summary>
    Private Sub Lista_Scenario_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Lista_Scenario.CellFormatting
        On Error GoTo Errore

        If Lista_Scenario.Columns(e.ColumnIndex).Name = "Classe_imag" Then
            If Not IsDBNull(Lista_Scenario.Rows(e.RowIndex).Cells("Classe").Value) Then


                Select Case Lista_Scenario.Rows(e.RowIndex).Cells("Classe").Value
                    Case "Luce"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
                    Case "Clima"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                    Case "Automazione"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                    Case "Tecnologico"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                    Case "Sicurezza"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")

                    ' Any Classe text not listed here, such as "Azione-Scen", gets the generic
                    ' action icon.
                    Case Else
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/Azione.png")

                End Select
            Else
                ' A null Classe gets its own icon, distinct from the fallback.
                e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
            End If
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' The master grid recognises only "Tecnologico" and "Sicurezza". Every other non-null Classe,
    ''' including "Luce" or "Clima", gets Azione.png.
    ''' </summary>
    Private Sub Lista_Set_Master_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Lista_Set_Master.CellFormatting
        On Error GoTo Errore

        If Lista_Set_Master.Columns(e.ColumnIndex).Name = "Classe_imag" Then
            If Not IsDBNull(Lista_Set_Master.Rows(e.RowIndex).Cells("Classe").Value) Then
                Select Case Lista_Set_Master.Rows(e.RowIndex).Cells("Classe").Value

                    Case "Tecnologico"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                    Case "Sicurezza"
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")

                    Case Else
                        e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/Azione.png")

                End Select
            Else
                e.Value = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
            End If
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Richiesta picks the route. "Master-Nodo" goes through the master, "Nodo-Nodo" talks straight
    ''' to the node, and any other value sends nothing. Every path, whether it succeeds, is
    ''' declined, fails a check or raises an error, ends at Esci, which hides the progress controls
    ''' and closes the port.
    ''' </summary>
    Private Sub Leggi_Profilo_Apparato(ByVal Richiesta As String, ByVal Numero_nodo As Integer)
        On Error GoTo Errore

        ' The buffer holds 101 bytes, but at most 8 are ever written from it.
        Dim messaggio_tx(100) As Byte
        Dim num1 As Long
        Dim indirizzo As Integer
        Dim pag_byte_alto As Byte
        Dim pag_byte_basso As Byte
        Dim valore_profilo As Byte
        Dim motorein As Byte
        Dim ora_off As Byte
        Dim minuto_off As Byte
        Dim checksum As Integer
        Dim motore_acc As String
        Dim motore_lavoro As String
        Dim riga As DataRow
        Dim Colonna As DataColumn
        Dim giorno As String
        Dim mese As String
        Dim anno As String
        Dim i, j As Integer
        Dim numero_profilo As Integer

        Dim msg As String = "ATTENZIONE !!!! Vuoi Prelevare i Dati ?"   ' Define message.
        ' DefaultButton2 makes "No" the default answer, so pressing Enter cancels the transfer.
        Dim style As Integer = MsgBoxStyle.DefaultButton2 Or
       MsgBoxStyle.Question Or MsgBoxStyle.YesNo    ' Define buttons.
        Dim title As String = "Decidi"  ' Define title.
        Dim response As Integer
        response = MsgBox(msg, style, title)
        If response = MsgBoxResult.No Then    ' User choose No.
            MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            GoTo Esci
        End If
        ' The port stays open for the whole transfer and is closed at Esci on every exit path.
        If Not porta_rs232.IsOpen Then porta_rs232.Open()

        Barra_par.Value = 0
        Barra_par.Visible = True
        Label_app_tx_rx.Visible = True
        Label_app_tx_rx.Text = "Ricevi Dati !! "
        ' The table is rebuilt on every call, so profiles from an earlier read are discarded.
        ' Numero_Profilo is Int32; all other columns are strings.
        Tab_Profili_orari_temporanee = New DataTable
        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.Int32")
        Colonna.ColumnName = "Numero_Profilo"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)

        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Tipo"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)
        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Tipo2"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)
        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo1"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)
        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo2"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)
        Colonna = New DataColumn
        Colonna.DataType = System.Type.GetType("System.String")
        Colonna.ColumnName = "Campo3"
        Tab_Profili_orari_temporanee.Columns.Add(Colonna)

        Label_Profili_orari.Text = "Profili Utenti Nodo - " & Format(Numero_nodo)
        Select Case Richiesta
            Case "Master-Nodo"
                ' The single byte &H66 is sent first, and the exchange continues only if the reply
                ' starts with &HFA followed by 3.
                messaggio_tx(0) = &H66
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(messaggio_tx, 0, 1)

                If Not presenza_rs232(3, 5) Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo Esci
                End If
                If Var_instring(0) <> &HFA Or Var_instring(1) <> 3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    GoTo Esci
                End If
                ' 250 pages of 8 records give 2000 slots. Slot 0 is skipped, so up to 1999 rows
                ' result. The address steps by 64: for i = 5 it is &H8000 + 320 = &H8140, giving a
                ' high byte of &H81 and a low byte of &H40.
                For i = 0 To 249

                    indirizzo = &H8000 + i * 64
                    pag_byte_alto = indirizzo \ 256
                    pag_byte_basso = indirizzo Mod 256
                    ' Request frame: &HFD, 8 (the frame length), &HFA, &HB4, the node number, &H40
                    ' (equal to the 64-byte page step) and the address bytes.
                    messaggio_tx(0) = &HFD
                    messaggio_tx(1) = 8
                    messaggio_tx(2) = &HFA
                    messaggio_tx(3) = &HB4
                    ' A node number above 255 does not fit in a Byte; the overflow is caught by
                    ' Errore and the transfer stops.
                    messaggio_tx(4) = Numero_nodo
                    messaggio_tx(5) = &H40
                    messaggio_tx(6) = pag_byte_alto
                    messaggio_tx(7) = pag_byte_basso
                    ' Stale input is discarded before each request so that leftover bytes are not
                    ' read as this page's reply.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(messaggio_tx, 0, 8)
                    If Not presenza_rs232(70, 5) Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo Esci
                    End If


                    ' Each record takes 8 bytes, and in this reply the records start at offset 7.
                    ' Record j is read from Var_instring(7 + j*8) to (13 + j*8), so the highest
                    ' index read is 69, for j = 7.
                    For j = 0 To 7

                        riga = Tab_Profili_orari_temporanee.NewRow
                        numero_profilo = i * 8 + j
                        ' Profile 0 is skipped before Rows.Add, so its new row is simply dropped.
                        If numero_profilo = 0 Then Continue For
                        riga("Numero_Profilo") = Format(numero_profilo)
                        ' The first byte indexes the Profilo_Letto items. Selecting the item
                        ' changes the combo's selection as a side effect. An out-of-range value
                        ' leaves Campo1 null.
                        valore_profilo = Var_instring(7 + j * 8)
                        If valore_profilo < Profilo_Letto.Items.Count Then
                            Profilo_Letto.SelectedIndex = valore_profilo
                            riga("Campo1") = (Profilo_Letto.SelectedItem.Col1)
                        End If

                        motorein = Var_instring(8 + j * 8)
                        ora_off = Var_instring(9 + j * 8)
                        minuto_off = Var_instring(10 + j * 8)

                        ' Bit 7 of the flags byte means "Accessi" and bit 6 means "Lavoro". For
                        ' example, &HC2 sets both bits, giving Tipo2 "Accessi/Lavoro".
                        motorein = motorein And 128
                        If motorein Then
                            motore_acc = ("Accessi")
                        Else
                            motore_acc = ("----")
                        End If
                        motorein = Var_instring(8 + j * 8)
                        motorein = motorein And 64
                        If motorein Then
                            motore_lavoro = ("Lavoro")
                        Else
                            motore_lavoro = ("----")
                        End If
                        riga("Tipo2") = motore_acc & "/" & motore_lavoro

                        motorein = Var_instring(8 + j * 8)
                        motorein = motorein And &HF
                        ' The low nibble of the flags byte and the next two bytes form a number of
                        ' up to 20 bits, at most 1048575; anything above 999999 is shown as
                        ' "----". For example, &HC2, &H12, &H34 gives 2*65536 + 18*256 + 52 =
                        ' 135732, shown as " 135732".
                        num1 = (motorein * 65536) + (ora_off * 256) + minuto_off

                        If num1 > 999999 Then
                            riga("Tipo") = ("----")
                        Else
                            riga("Tipo") = (" " & Format(num1))
                        End If

                        ' The three date bytes are day, month and year. All 0 or all 255 means
                        ' disabled, and 31/12/99 means unlimited. Any other date is shown as
                        ' dd/mm/20yy: for example, 5, 3, 24 becomes "05/03/2024".
                        If (Var_instring(11 + j * 8) = 0 And Var_instring(12 + j * 8) = 0 And Var_instring(13 + j * 8) = 0) Or
                        (Var_instring(11 + j * 8) = 255 And Var_instring(12 + j * 8) = 255 And Var_instring(13 + j * 8) = 255) Then

                            riga("Campo2") = ("Disabilitato")
                            riga("Campo3") = ("")
                        Else
                            If Var_instring(11 + j * 8) = 31 And Var_instring(12 + j * 8) = 12 And Var_instring(13 + j * 8) = 99 Then
                                riga("Campo2") = ("Illimitato")
                                riga("Campo3") = ("")
                            Else
                                riga("Campo2") = ("Abilitato")
                                giorno = Format(Var_instring(11 + j * 8))
                                If Len(giorno) = 1 Then giorno = "0" & Format(Var_instring(11 + j * 8))
                                mese = Format(Var_instring(12 + j * 8))
                                If Len(mese) = 1 Then mese = "0" & Format(Var_instring(12 + j * 8))
                                riga("Campo3") = (giorno & "/" & mese & "/20" & Format(Var_instring(13 + j * 8)))


                            End If

                        End If

                        Tab_Profili_orari_temporanee.Rows.Add(riga)
                    Next
                    ' Progress is updated once per page, with i out of 249.
                    Aggiorna_Barra(Barra_par, 0, 100, i, 249)
                Next
                ' The rows are displayed only if all 250 pages arrive. A failed page jumps to
                ' Esci, leaving the partial rows in the table but not shown.
                Carica_lista_Profilo(Tab_Profili_orari_temporanee)

            Case "Nodo-Nodo"
                If Not presenza_rs232_nodo(Numero_nodo) Then
                    MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                    GoTo Esci

                End If
                ' A direct reply must echo the node number followed by 4; otherwise the node is
                ' treated as unrecognised.
                If Var_instring(0) <> Numero_nodo Or Var_instring(1) <> 4 Then
                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                    GoTo Esci
                End If
                For i = 0 To 249

                    indirizzo = &H8000 + i * 64
                    pag_byte_alto = indirizzo \ 256
                    pag_byte_basso = indirizzo Mod 256
                    ' Direct frame: the node number, 7 (the frame length), &H8C, &H40, the address
                    ' bytes, then an XOR checksum of the first six bytes. For node 1 and i = 0 the
                    ' checksum is 1 xor 7 xor &H8C xor &H40 xor &H80 xor 0 = &H4A.
                    messaggio_tx(0) = Numero_nodo
                    messaggio_tx(1) = 7
                    messaggio_tx(2) = &H8C
                    messaggio_tx(3) = &H40
                    messaggio_tx(4) = pag_byte_alto
                    messaggio_tx(5) = pag_byte_basso

                    checksum = 0
                    For j = 0 To 5
                        checksum = checksum Xor messaggio_tx(j)
                    Next j
                    ' An XOR of byte values stays within 0 to 255, so it fits the Byte slot.
                    messaggio_tx(6) = checksum
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(messaggio_tx, 0, 7)

                    If Not presenza_rs232(67, 5) Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Esci

                    End If
                    For j = 0 To 7

                        riga = Tab_Profili_orari_temporanee.NewRow
                        numero_profilo = i * 8 + j
                        If numero_profilo = 0 Then Continue For
                        riga("Numero_Profilo") = Format(numero_profilo)
                        ' In a direct reply the records start at offset 2, not 7. The field layout
                        ' within each record is the same as on the master path.
                        valore_profilo = Var_instring(2 + j * 8)
                        If valore_profilo < Profilo_Letto.Items.Count Then
                            Profilo_Letto.SelectedIndex = valore_profilo
                            riga("Campo1") = (Profilo_Letto.SelectedItem.Col1)
                        End If

                        motorein = Var_instring(3 + j * 8)
                        ora_off = Var_instring(4 + j * 8)
                        minuto_off = Var_instring(5 + j * 8)

                        motorein = motorein And 128
                        If motorein Then
                            motore_acc = ("Accessi")
                        Else
                            motore_acc = ("----")
                        End If
                        motorein = Var_instring(3 + j * 8)
                        motorein = motorein And 64
                        If motorein Then
                            motore_lavoro = ("Lavoro")
                        Else
                            motore_lavoro = ("----")
                        End If
                        riga("Tipo2") = motore_acc & "/" & motore_lavoro

                        motorein = Var_instring(3 + j * 8)
                        motorein = motorein And &HF
                        num1 = (motorein * 65536) + (ora_off * 256) + minuto_off

                        If num1 > 999999 Then
                            riga("Tipo") = ("----")
                        Else
                            riga("Tipo") = (" " & Format(num1))
                        End If
                        If (Var_instring(6 + j * 8) = 0 And Var_instring(7 + j * 8) = 0 And Var_instring(8 + j * 8) = 0) Or
                           (Var_instring(6 + j * 8) = 255 And Var_instring(7 + j * 8) = 255 And Var_instring(8 + j * 8) = 255) Then

                            riga("Campo2") = ("Disabilitato")
                            riga("Campo3") = ("")
                        Else
                            If Var_instring(6 + j * 8) = 31 And Var_instring(7 + j * 8) = 12 And Var_instring(8 + j * 8) = 99 Then
                                riga("Campo2") = ("Illimitato")
                                riga("Campo3") = ("")
                            Else
                                riga("Campo2") = ("Abilitato")
                                giorno = Format(Var_instring(6 + j * 8))
                                ' Unlike the master path, out-of-range values are masked: a day
                                ' above 31 or a month above 12 becomes "--", which is already two
                                ' characters long and so is not padded.
                                If Val(giorno) > 31 Then giorno = "--"
                                If Len(giorno) = 1 Then giorno = "0" & Format(Var_instring(6 + j * 8))
                                mese = Format(Var_instring(7 + j * 8))
                                If Val(mese) > 12 Then mese = "--"
                                If Len(mese) = 1 Then mese = "0" & Format(Var_instring(7 + j * 8))
                                anno = Format(Var_instring(8 + j * 8))
                                ' A year byte above 50 is shown as "----"; otherwise "20" is
                                ' prefixed to its decimal text.
                                If Val(anno) > 50 Then
                                    anno = "----"
                                Else
                                    anno = "20" & anno
                                End If
                                riga("Campo3") = (giorno & "/" & mese & "/" & anno)


                            End If

                        End If

                        Tab_Profili_orari_temporanee.Rows.Add(riga)
                    Next j
                    Aggiorna_Barra(Barra_par, 0, 100, i, 249)
                Next i
                Carica_lista_Profilo(Tab_Profili_orari_temporanee)

            ' An unknown request sends nothing and goes straight to cleanup.
            Case Else


        End Select
' Reached on success, on cancel, on a failed check and, through Resume Esci, after an error.
Esci:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""

        If porta_rs232.IsOpen Then porta_rs232.Close()

        Exit Sub
' Errors are reported by message box and then resumed at Esci, so the port is still closed.
Errore:
        MsgBox(Err.Description)
        Resume Esci

    End Sub


End Class
