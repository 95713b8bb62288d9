' Form_Gsm event handlers covering the remote TCP server, importing an old phone book text file,
' and the numeric password and key/output setup fields. verificaconne_tcp switches the form into
' TCP mode and starts Timer_ricerca_TCP, which polls the listener until one client connects. The
' import reads fixed-size records into a temporary DataTable, then copies them into
' DatiDataSet.Personale, saves, and rebinds the user grid and search combo. Password and key
' handlers share Salva_Database_setup. Tastiere_Tasto_Sel picks which slot of the Tastiere_TIPO
' and Tastiere_ID arrays the selection combos edit.
Imports System.IO
Imports MTGCComboBox
Imports System.IO.Ports


Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by Button_Server_Click just before the port is saved through
    ''' Salva_Database_setup.
    ''' </summary>
    Dim modifica_setup As Boolean
    ''' <summary>
    ''' Index of the key/output slot edited by Scelta_Tast and Scelta_Out in Tastiere_TIPO and
    ''' Tastiere_ID; Movimenti_SelectedIndexChanged resets it to 0.
    ''' </summary>
    Dim Tastiere_Tasto_Sel As Integer


    '--------------------- GSM ----------------------------
    Private Sub Timer_ricerca_TCP_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_ricerca_TCP.Tick

        On Error GoTo errore_handler

        ' Pending is checked first so AcceptTcpClient returns at once instead of blocking the UI
        ' thread while no client is waiting.
        If Server.Pending() Then

            Client = Server.AcceptTcpClient()
            NetStream = Client.GetStream

            ' Stopping the timer after the first accept means only one client is taken; the form
            ' keeps that Client and NetStream.
            Timer_ricerca_TCP.Enabled = False

            ' Serial_temp(1) was set to the remote app label by verificaconne_tcp before the timer
            ' was started.
            Label_ID_nodo.Text = Serial_temp(1)
            Immagine_nodo.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/connessione.gif")

        End If

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    Private Sub Button_Server_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Server.Click

        On Error GoTo errore_handler

        ' The server is offered only when CON_WAN holds an address, then verificaconne_tcp must
        ' succeed, then the port must be in range.
        If CON_WAN <> "No Internet" Then
            If verificaconne_tcp() Then
                ' Val returns 0 for non-numeric text, so "abc" fails the range and falls into the
                ' reset branch; "80" gives 80 and is accepted.
                If Val(IP_Port.Text) > 0 And Val(IP_Port.Text) < 65001 Then
                    modifica_setup = True
                    Salva_Database_setup("Porta")
                    CON_PORT = IP_Port.Text
                    MsgBox("Scegli la porta TCP " & vbCr & vbCr & "             INVIA SMS        server " & CON_WAN & ":" & CON_PORT)
                Else
                    ' An out-of-range entry is replaced with the default port 747 and nothing is
                    ' saved.
                    IP_Port.Text = "747"
                    MessaggioComunicazione("Non valido numero compreso tra <1 - 65000> !!!", True, True, 3000)
                End If
            End If
        Else
            MessaggioComunicazione("Nessuna Connessione Interet !!!", True, True, 3000)
        End If

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub


    ''' <summary>
    ''' Returns True when TCP mode may proceed. Offline, it sets up TCP and starts polling. Online
    ''' with a GSM serial device, it asks first and returns False either way. Online with any other
    ''' device, it returns True without starting a listener.
    ''' </summary>
    Private Function verificaconne_tcp() As Boolean
        On Error GoTo errore_handler

        If stati_off_line = False Then


            ' Both answers leave the function at its default False. After Yes the caller does not
            ' save the port on this click.
            If Serial_temp(1) = "Gsm Usb" Or Serial_temp(1) = "Gsm Generico" Then
                Dim msg As String, stile As Integer, Titolo As String
                stile = 292
                Titolo = "Decidi"
                msg = "Attenzione !!!!! Connessione Usb Attiva vuoi Disconnettere ?"
                Select Case MsgBox(msg, stile, Titolo)
                    Case MsgBoxResult.Yes
                        Chiudi_Connessioni()
                    Case MsgBoxResult.No
                        Exit Function
                End Select
            Else
                Return True
            End If

        Else

            ' Serial_temp is the shared connection descriptor; index 0 is the link type and index
            ' 1 the label the timer later copies into Label_ID_nodo.
            Serial_temp(0) = "TCP"
            Serial_temp(1) = "App Remoto"
            ' init_TCP runs before the timer is enabled, so Server exists by the first Tick that
            ' calls Server.Pending.
            init_TCP()

            Timer_ricerca_TCP.Enabled = True
            Label_ID_nodo.Text = "In attesa"
            ' The serial port controls are hidden while the form waits in TCP mode.
            Button_com.Visible = False
            seriale_setup.Visible = False

            '------disegna logo 
            Immagine_nodo.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")


            Return True
        End If

Fine:
        Exit Function
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Function

    Private Sub Button_riduci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_riduci.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ParametriSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSW.Click
        Form_Help.ShowDialog()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_info.Click
        Form_info.ShowDialog()
    End Sub

    Private Sub Button_converti_oldfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_converti_oldfile.Click
        On Error GoTo errore_handler

        Dim cont As Integer
        Dim Open_File_File As Boolean
        Dim StreamReader1 As StreamReader
        Dim Linea As String
        Dim list_utenti As New DataTable, row_tmp As DataRow, col_tmp As DataColumn
        Dim campo As String
        Dim Rwtmp1 As DataRow
        Dim matricola_orario_zero, min_orario, max_orario As Integer
        Dim msg As String, stile As Integer, Titolo As String

        If modifica_database = True Then
            stile = 292
            Titolo = "Decidi"
            msg = "Attenzione !!!!! Non Hai Salvato le ultime modifiche vuoi salvare ?"
            Select Case MsgBox(msg, stile, Titolo)
                Case MsgBoxResult.Yes
                    ' A failed save only ends this prompt; the conversion question is asked either
                    ' way.
                    If Salva_Progetto_elabora() = False Then Exit Select
                Case MsgBoxResult.No

            End Select
        End If

        stile = 292
        Titolo = "Decidi"
        msg = "Vuoi convertire il file ver. GSMDOME ?" & vbCr & " Attenzione !! La funzione importa solo la Rubrica Utenti "
        Select Case MsgBox(msg, stile, Titolo)
            Case MsgBoxResult.Yes
                Me.Open_File.FileName = ""
                Me.Open_File.InitialDirectory = ("c:\swvimag\Gsm")
                Me.Open_File.Filter = "File dati (*.txt)|*.txt"
                Me.Open_File.FilterIndex = 1
                Me.Open_File.Multiselect = False

                Open_File_File = Me.Open_File.ShowDialog

                ' A cancelled dialog leaves FileName empty, so InStr gives 0 and the import stops.
                ' Any name containing ".txt", in any case, is opened.
                If InStr(Me.Open_File.FileName, ".txt", CompareMethod.Text) Then
                    StreamReader1 = New System.IO.StreamReader(Me.Open_File.FileName)
                Else
                    Exit Select
                End If

                ChangeProgBarColor(Barra_parameter, ProgressBarColor.Yellow)
                Barra_parameter.Value = 50
                Barra_parameter.Visible = True

                ' The temporary table holds parsed records before anything touches DatiDataSet, so
                ' a file that stops early still yields the records read so far.
                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.Int32")
                    .ColumnName = "ID_Personale"
                End With
                list_utenti.Columns.Add(col_tmp)

                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "Intestazione"
                End With
                list_utenti.Columns.Add(col_tmp)

                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "Telefono"
                End With
                list_utenti.Columns.Add(col_tmp)

                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.Boolean")
                    .ColumnName = "Amministratore"
                End With
                list_utenti.Columns.Add(col_tmp)

                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.Int32")
                    .ColumnName = "Orario_Accessi"
                End With
                list_utenti.Columns.Add(col_tmp)

                col_tmp = New DataColumn
                With col_tmp
                    .DataType = System.Type.GetType("System.String")
                    .ColumnName = "Interno_Gsm"
                End With
                list_utenti.Columns.Add(col_tmp)

                Dim Tabel_orari As DataTable = Orario_AccessiTableAdapter.GetData
                ' Every imported user gets this minimum Orario_Accessi ID as their access
                ' schedule.
                matricola_orario_zero = Orario_AccessiTableAdapter.Min_ID_Orario_Accessi
                cont = 0

                While StreamReader1.Peek() >= 0

                    Linea = StreamReader1.ReadLine

                    ' A file whose lines include one of these markers is a newer format. The
                    ' import jumps to Fine, where the reader is closed and nothing is written.
                    If Linea = "DOMOCONTROL" Then
                        MsgBox("Il file è nuova versione DOMOCONTROL")
                        GoTo Fine
                    End If
                    If Linea = "GSMCONTROL" Then
                        MsgBox("Il file è nuova versione GSMCONTROL")
                        GoTo Fine
                    End If
                    If Linea = "GSMPRIDEVIO" Then
                        MsgBox("Il file è nuova versione GSMPRIDEVIO")
                        GoTo Fine
                    End If
                    If Linea = "PABXPRIDEVIO" Then
                        MsgBox("Il file è nuova versione PABX_GSM")
                        GoTo Fine
                    End If

                    ' Caps the import at 1000 records, cont 0 to 999.
                    If cont > 999 Then Exit While

                    row_tmp = list_utenti.NewRow
                    ' The record's position becomes both its ID_Personale and its Interno_Gsm. For
                    ' the third record, cont is 2, so both are 2.
                    row_tmp.Item("ID_Personale") = Val(cont)
                    row_tmp.Item("Interno_Gsm") = Val(cont)

                    If Linea <> "" Then
                        row_tmp.Item("Intestazione") = Linea
                    Else
                        row_tmp.Item("Intestazione") = "Inserito - Sms"
                    End If

                    ' The first ReadLine skips the unused second line of the record; the second
                    ' reads the phone number line.
                    Linea = StreamReader1.ReadLine
                    Linea = StreamReader1.ReadLine

                    ' A phone line containing any non-digit character ends the whole read;
                    ' records already added are kept and imported.
                    For b = 1 To Len(Linea)
                        campo = Mid(Linea, b, 1)
                        If Asc(campo) < 48 Or Asc(campo) > 57 Then
                            Exit While
                        End If
                    Next
                    row_tmp.Item("Telefono") = Linea
                    row_tmp.Item("Amministratore") = False
                    row_tmp.Item("Orario_Accessi") = matricola_orario_zero

                    cont += 1

                    list_utenti.Rows.Add(row_tmp)

                    ' Maps cont out of 1000 onto the 0 to 50 band of the bar. At cont 500 the bar
                    ' sits near 25.
                    Aggiorna_Barra(Barra_parameter, 0, 50, cont, 1000)

                    ' Skips the remaining 29 lines of the 32-line record so the next loop starts
                    ' on a name line.
                    For k = 0 To 28
                        Linea = StreamReader1.ReadLine
                    Next

                End While

                StreamReader1.Close()

                ' Runs only after the file is fully parsed and closed, and before any new
                ' Personale rows are added.
                Elimina_dati_database("Converti", Barra_parameter)

                ' An empty result leaves the dataset untouched apart from the
                ' Elimina_dati_database call above.
                If list_utenti.Rows.Count = 0 Then
                    Exit Select
                End If


                For i = 0 To list_utenti.Rows.Count - 1

                    Rwtmp1 = DatiDataSet.Personale.NewRow

                    ' Rows with both phone and name empty are skipped, but the progress bar still
                    ' advances for them.
                    If (list_utenti.Rows(i).Item("Telefono") = "" And list_utenti.Rows(i).Item("Intestazione") = "") Then

                    Else
                        If Not IsDBNull(list_utenti.Rows(i).Item("Intestazione")) Then Rwtmp1("Intestazione") = list_utenti.Rows(i).Item("Intestazione")
                        If Not IsDBNull(list_utenti.Rows(i).Item("Telefono")) Then
                            Rwtmp1("Telefono") = list_utenti.Rows(i).Item("Telefono")
                        Else
                            ' A missing phone is stored as the literal text "Telefono".
                            Rwtmp1("Telefono") = "Telefono"
                        End If
                        If Not IsDBNull(list_utenti.Rows(i).Item("Amministratore")) Then Rwtmp1("Amministratore") = list_utenti.Rows(i).Item("Amministratore")
                        Rwtmp1("Orario_Accessi") = matricola_orario_zero
                        If Not IsDBNull(list_utenti.Rows(i).Item("Interno_Gsm")) Then
                            If list_utenti.Rows(i).Item("Interno_Gsm") = "/" Then
                                Rwtmp1("Interno_Gsm") = DBNull.Value
                            Else
                                Rwtmp1("Interno_Gsm") = list_utenti.Rows(i).Item("Interno_Gsm")
                            End If
                        End If

                        DatiDataSet.Personale.Rows.Add(Rwtmp1)
                    End If

                    ' Second half of the bar, 50 to 100, scaled by the row index over the row
                    ' count.
                    Aggiorna_Barra(Barra_parameter, 50, 100, i, list_utenti.Rows.Count)


                Next

                ' Validate and EndEdit commit pending grid edits before Update writes Personale to
                ' the database. Fill then reloads it with stored values.
                Me.Validate()
                Me.Utenti_Gsm_BindingSource.EndEdit()
                Me.PersonaleTableAdapter.Update(Me.DatiDataSet.Personale)
                Me.PersonaleTableAdapter.Fill(Me.DatiDataSet.Personale)

                '--------------------------------------------------- reload griglia utenti --------------------------------------

                RemoveHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                RemoveHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

                tabella_utenti = PersonaleTableAdapter.Utenti_Gsm_GetDataBy()
                Utenti.DataSource = tabella_utenti
                Me.Data_Utenti.DataSource = Utenti

                AddHandler Data_Utenti.CellValueChanged, AddressOf Data_Utenti_CellValueChanged
                AddHandler Data_Utenti.CurrentCellChanged, AddressOf Data_Utenti_CurrentCellChanged

                With Me.Telefono_Ricerca
                    ' The search combo is rebuilt from the new table with its handler detached, so
                    ' clearing and resetting SelectedIndex to -1 raise no selection event.
                    RemoveHandler .SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
                    .Text = ""
                    .Items.Clear()
                    .LoadingType = MTGCComboBox.CaricamentoCombo.ComboNormale
                    .SourceDataString = New String(2) {"Telefono", "Intestazione", "ID_Personale"}
                    .SourceDataTable = tabella_utenti
                    .ValueMember = "ID_Personale"
                    .SelectedIndex = -1
                    AddHandler .SelectedIndexChanged, AddressOf Telefono_Ricerca_SelectedIndexChanged
                End With

            Case MsgBoxResult.No

        End Select

Fine:
        ' Reached from normal completion, from a version-marker GoTo, and from the error handler.
        ' The reader is closed and the bar hidden on every path.
        If StreamReader1 IsNot Nothing Then StreamReader1.Close()
        Barra_parameter.Visible = False
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    Private Sub Button_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_File.Click
        Salva_Progetto_elabora()
    End Sub


    Private Sub Movimenti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Movimenti.SelectedIndexChanged

        On Error GoTo errore_handler

        ' A red RS232 button means terminal receive is active. Changing the Movimenti selection
        ' ends it: the button turns gray, the group boxes are re-enabled, and DataReceived is
        ' detached.
        If Button_RS232.BackColor = Color.Red Then
            Button_RS232.BackColor = Color.Gray
            GroupBox_gestori.Enabled = True
            GroupBox_ID.Enabled = True
            rx_terminale = False
            RemoveHandler porta_rs232.DataReceived, AddressOf porta_rs232_DataReceived
        End If

        ' Selection in the key/output combos starts again from slot 0 after a change here.
        Tastiere_Tasto_Sel = 0

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Password_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password_1.KeyPress

        On Error GoTo errore_handler

        ' Digits 48 to 57, backspace (8) and code 24 pass through. Any other key becomes character
        ' 0, so the text box inserts nothing and a warning is shown. The four handlers below
        ' repeat this rule.
        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii < 48 Or keyAscii > 57 Then
            If keyAscii <> 24 And keyAscii <> 8 Then
                keyAscii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(keyAscii)

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Password_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password_2.KeyPress

        On Error GoTo errore_handler

        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii < 48 Or keyAscii > 57 Then
            If keyAscii <> 24 And keyAscii <> 8 Then
                keyAscii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(keyAscii)

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Password_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password_3.KeyPress

        On Error GoTo errore_handler

        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii < 48 Or keyAscii > 57 Then
            If keyAscii <> 24 And keyAscii <> 8 Then
                keyAscii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(keyAscii)

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Password_3_BT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password_3_BT.KeyPress

        On Error GoTo errore_handler

        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii < 48 Or keyAscii > 57 Then
            If keyAscii <> 24 And keyAscii <> 8 Then
                keyAscii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(keyAscii)

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine

    End Sub
    Private Sub Password_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password_4.KeyPress

        On Error GoTo errore_handler


        Dim keyAscii As Short = Asc(e.KeyChar)
        If keyAscii < 48 Or keyAscii > 57 Then
            If keyAscii <> 24 And keyAscii <> 8 Then
                keyAscii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(keyAscii)


Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine


    End Sub

    Private Sub Password_1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_1.TextChanged
        ' IsHandleCreated keeps text set before the control has a window handle from triggering a
        ' save. A save happens only when the text is exactly six characters. The other password
        ' fields follow the same rule.
        If Password_1.IsHandleCreated = True Then
            If Len(Password_1.Text) = 6 Then
                Salva_Database_setup("Password")
            End If
        End If
    End Sub

    Private Sub Password_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_2.TextChanged
        If Password_2.IsHandleCreated = True Then
            If Len(Password_2.Text) = 6 Then
                Salva_Database_setup("Password")
            End If
        End If
    End Sub

    Private Sub Password_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_3.TextChanged
        If Password_3.IsHandleCreated = True Then
            If Len(Password_3.Text) = 6 Then
                Salva_Database_setup("Password")
            End If
        End If
    End Sub

    Private Sub Password_3_BT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_3_BT.TextChanged
        If Password_3_BT.IsHandleCreated = True Then
            If Len(Password_3_BT.Text) = 6 Then
                ' The Bluetooth password field saves under "Password-BT" rather than the shared
                ' "Password" key.
                Salva_Database_setup("Password-BT")
            End If
        End If
    End Sub

    Private Sub Password_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Password_4.TextChanged
        If Password_4.IsHandleCreated = True Then
            If Len(Password_4.Text) = 6 Then
                Salva_Database_setup("Password")
            End If
        End If
    End Sub

    Private Sub Button_PW1_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PW1_delete.Click
        ' Clearing the field does not reach the six-character save in TextChanged, so the save is
        ' issued directly here.
        Password_1.Text = ""
        Salva_Database_setup("Password")
    End Sub

    Private Sub Button_PW2_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PW2_delete.Click
        Password_2.Text = ""
        Salva_Database_setup("Password")
    End Sub

    Private Sub Button_PW3_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PW3_delete.Click
        Password_3.Text = ""
        Salva_Database_setup("Password")
    End Sub

    Private Sub Button_PW4_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PW4_delete.Click
        Password_4.Text = ""
        Salva_Database_setup("Password")
    End Sub

    Private Sub Button_PW3_delete_BT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_PW3_delete_BT.Click
        Password_3_BT.Text = ""
        Salva_Database_setup("Password-BT")
    End Sub

    ''' <summary>
    ''' Index 0 clears the selected slot's type and ID and saves. Any other index sets ID to
    ''' slot*2+5, so slot 3 gets 11. Index 1 adds 100 to the existing type without a save here.
    ''' Indices 2 and 3 set type 15 or 12 and save. Graficatast runs for the slot in every case.
    ''' </summary>
    Private Sub Scelta_Tast_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scelta_Tast.SelectedIndexChanged

        If Scelta_Tast.SelectedIndex = 0 Then

            Tastiere_TIPO(Tastiere_Tasto_Sel) = 0
            Tastiere_ID(Tastiere_Tasto_Sel) = 0

            Salva_Database_setup("Tastiere")

        Else

            Tastiere_ID(Tastiere_Tasto_Sel) = Tastiere_Tasto_Sel * 2 + 5

            If Scelta_Tast.SelectedIndex = 1 Then Tastiere_TIPO(Tastiere_Tasto_Sel) += 100
            If Scelta_Tast.SelectedIndex = 2 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 15
                Salva_Database_setup("Tastiere")
            End If
            If Scelta_Tast.SelectedIndex = 3 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 12
                Salva_Database_setup("Tastiere")
            End If

        End If

        Graficatast(Tastiere_Tasto_Sel, 8)

    End Sub

    Private Sub Scelta_Out_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scelta_Out.SelectedIndexChanged

        On Error GoTo errore_handler


        If Scelta_Out.SelectedIndex = 0 Then

            Tastiere_TIPO(Tastiere_Tasto_Sel) = 0
            Tastiere_ID(Tastiere_Tasto_Sel) = 0

            Salva_Database_setup("Tastiere")

        Else

            ' Output IDs use slot*4-3, so slot 2 gets 5. Indices 2 to 6 replace the type with 1,
            ' 2, 8, 9 or 7 and save. Index 1, as in Scelta_Tast, adds 100 to the current type
            ' without saving.
            Tastiere_ID(Tastiere_Tasto_Sel) = Tastiere_Tasto_Sel * 4 - 3

            If Scelta_Out.SelectedIndex = 1 Then Tastiere_TIPO(Tastiere_Tasto_Sel) += 100
            If Scelta_Out.SelectedIndex = 2 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 1
                Salva_Database_setup("Tastiere")
            End If

            If Scelta_Out.SelectedIndex = 3 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 2
                Salva_Database_setup("Tastiere")
            End If
            If Scelta_Out.SelectedIndex = 4 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 8
                Salva_Database_setup("Tastiere")
            End If
            If Scelta_Out.SelectedIndex = 5 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 9
                Salva_Database_setup("Tastiere")
            End If

            If Scelta_Out.SelectedIndex = 6 Then
                Tastiere_TIPO(Tastiere_Tasto_Sel) = 7
                Salva_Database_setup("Tastiere")
            End If

        End If

        ' Reached after every branch, including index 0, so Graficatast is called for the slot
        ' even when only the ID changed.
        Graficatast(Tastiere_Tasto_Sel, 8)

Fine:
        Exit Sub
errore_handler:
        MsgBox(Err.Description)
        Resume Fine


    End Sub

End Class
