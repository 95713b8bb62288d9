' Builds and refreshes a grid of 39 scenario rows on this form. On load, the form fills the
' dataset tables and sets the connection picture and test buttons from the offline flag and the
' connected device type. It also resets the node, peripheral and data combos without firing their
' selection handlers. Carica_scenari then creates the scenario controls in three columns of 13,
' and Aggiorna_scenario_Web_RunTime finds them again by name and paints them from the Scenari
' table. Scenario number n maps to list index n-1 and to table row n-1, and Master_sede and
' Contatore_scenario decide which rows are active and which row a single refresh touches. Each
' method traps errors with On Error, shows the message and exits, leaving the rest of its work
' undone.
Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of steps matters. The adapter fills come first, then the connection UI, the combo
    ''' reset and the node list, and last the scenario grid, so a failure in any early step keeps
    ''' the grid from being built.
    ''' </summary>
    Private Sub Form_Scenari_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' Any runtime error jumps to Errore, shows its text in a message box and resumes at
        ' Uscita, so everything after the failing statement is skipped.
        On Error GoTo Errore

        Dim kk As Integer
        Dim dt1 As New DatiDataSet.NodoDataTable
        Dim Tabella_Nodi As New DataTable
        Dim Riga As DataRow
        Dim dt2 As New DataTable

        Modifica = False
        ' These Fill calls load the designer dataset tables that the form's bindings read; if one
        ' fails, the error handler ends the load here.
        Me.NodoTableAdapter.Fill(Me.DatiDataSet.Nodo)

        Me.ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)

        Me.PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)
        Me.Elenco_ScenariTableAdapter.Fill(Me.DatiDataSet.Elenco_Scenari)
        Me.SediTableAdapter.Fill(Me.DatiDataSet.Sedi)

        Button_com.Visible = False
        seriale_setup.Visible = False

        ' Tasto_conn is cleared first and stays empty unless the online branch recognises the
        ' connected device type.
        Tasto_conn = ""
        Messaggio.Text = ""

        ' When offline there is no device: the ID label shows dashes, both Serial_temp entries are
        ' cleared, and both test buttons are enabled.
        If stati_off_line = True Then

            Label_ID_nodo.Text = "---"
            ' The image path is built from the current working directory, so starting the program
            ' from another folder makes FromFile raise an error, which sends control to the
            ' handler.
            Immagine_nodo.Image = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            Button_test_nodo.Enabled = True
            Button_test_master.Enabled = True
            Button_test_nodo.BackColor = Color.Teal
            Button_test_master.BackColor = Color.CornflowerBlue

        Else
            'Evidenzia pulsante com e immagine di connessione
            Immagine_nodo.Image = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/connessione.gif")

            'LEGGO TIPO DI NODO CONNESSO
            'DISABILITO PULSANTI DA NON UTILIZZARE
            If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or _
               Serial_temp(1) = "Master Generico" Then
                ' A master type enables neither test button and marks the node button Silver. A
                ' Serial_temp(1) value matching neither group leaves Tasto_conn empty and both
                ' buttons as the designer set them.
                Tasto_conn = "Test-Master"
                Button_test_nodo.Enabled = False
                Button_test_master.Enabled = False
                Button_test_nodo.BackColor = Color.Silver
                Button_test_master.BackColor = Color.CornflowerBlue
                Label_ID_nodo.Text = Serial_temp(1)
            End If
            ' For a node type, the label joins the type with Nodo_selezionato, for example "Nodo
            ' Usb - " followed by that value.
            If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                Tasto_conn = "Test-Nodo"
                Button_test_nodo.Enabled = False
                Button_test_master.Enabled = False
                Button_test_nodo.BackColor = Color.Teal
                Button_test_master.BackColor = Color.Silver
                Label_ID_nodo.Text = Serial_temp(1) & " - " & Nodo_selezionato
            End If

        End If

        'carichiamo entry , buzzer e sirena--------------------------------------------

        Tabella_Nodi.Columns.Add("ID_Nodo", GetType(Integer))
        ' These columns mirror the four fields copied below from Get_Nodi_Esistenti; Numero is a
        ' String here while ID_Nodo stays Integer.
        Tabella_Nodi.Columns.Add("Numero", GetType(String))
        Tabella_Nodi.Columns.Add("Descrizione", GetType(String))
        Tabella_Nodi.Columns.Add("Tipo_Nodo", GetType(String))


        dt1 = NodoTableAdapter.Get_Nodi_Esistenti()

        ' Each source row is inserted at position kk, which equals its own index, so the copy
        ' keeps the source order and amounts to appending.
        For kk = 0 To dt1.Rows.Count - 1
            Riga = Tabella_Nodi.NewRow
            ' Format with an empty format string turns the Numero value into its general text form
            ' to fit the String column.
            Riga("Numero") = Format(dt1.Rows(kk)("Numero"), "")
            Riga("ID_Nodo") = dt1.Rows(kk)("ID_Nodo")
            Riga("Descrizione") = dt1.Rows(kk)("Descrizione")
            Riga("Tipo_Nodo") = dt1.Rows(kk)("Tipo_Nodo")
            Tabella_Nodi.Rows.InsertAt(Riga, kk)
        Next


        'inizializzo combo 
        RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        ' The three selection handlers are detached while the combos are reset, so clearing items
        ' and setting SelectedIndex to -1 cannot trigger their cascading logic. They are
        ' reattached after the node combo is loaded.
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged

        ' The peripheral combo and both data combos start empty and disabled after load.
        Periferica_Edit1.Items.Clear()
        Periferica_Edit1.SelectedIndex = -1
        Periferica_Edit1.Text = ""
        Periferica_Edit1.Enabled = False

        Dato_H_Edit1.Items.Clear()
        Dato_H_Edit1.SelectedIndex = -1
        Dato_H_Edit1.Text = ""
        Dato_H_Edit1.Enabled = False

        Dato_L_Edit1.Items.Clear()
        Dato_L_Edit1.SelectedIndex = -1
        Dato_L_Edit1.Text = ""
        Dato_L_Edit1.Enabled = False

        ' verifico che vi siano nodi associati alla sede selezionata se esistono appaiono in Nodi_edit_1 
        '-------------------------------------------------------------------------------------------------------------------------------------
        'Carica nodi relativi ala sede scelta 
        '-------------------------------------------------------------------------------------------------------------------------------------

        dt2 = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
        ' dt2 holds the nodes belonging to Master_sede. When it has no rows, Nodo_edit1 is not
        ' touched and keeps whatever it showed before.
        If dt2.Rows.Count > 0 Then
            ' An extra row with Numero 253 and description "T/T-NODI" is placed after the real
            ' nodes, so it is always the last entry. Its ID_Nodo and Tipo_Nodo fields stay unset.
            Riga = dt2.NewRow()
            Riga("Numero") = 253
            Riga("Descrizione") = "T/T-NODI"
            dt2.Rows.InsertAt(Riga, dt2.Rows.Count)


            Nodo_edit1.Text = ""
            Nodo_edit1.Items.Clear()
            Nodo_edit1.LoadingType = 1
            ' Dim str(3) gives four elements; the column names go to SourceDataString in this
            ' order, together with the table itself.
            Dim str(3) As String
            str(0) = "Numero"
            str(1) = "Descrizione"
            str(2) = "Tipo_Nodo"
            str(3) = "ID_Nodo"
            Nodo_edit1.SourceDataString = str
            Nodo_edit1.SourceDataTable = dt2
            ' No node is preselected after load.
            Nodo_edit1.SelectedIndex = -1

        End If


        AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        ' The actions insertion group starts hidden.
        GroupBox_Inserisci_Azioni.Visible = False

        'azzero contatori--------------
        Contatore_RUNTIME = 0
        ' Both counters are zeroed before the grid is built.
        Contatore_WEB = 0

        ' This builds the scenario controls and, through them, the first full refresh of all 39
        ' rows.
        Carica_scenari()

Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub


    ''' <summary>
    ''' Creates the scenario controls, names each one with its scenario number and adds them to the
    ''' form; it then calls the full refresh. Calling it again adds a second set with the same
    ''' names, and lookups such as Me.Controls(name) return the first control with that name.
    ''' </summary>
    Public Sub Carica_scenari()
        Dim kk As Integer
        Dim x, y_Y As Integer

        On Error GoTo Errore
        ' Only indices 0 to 12 are filled, giving 13 thin separator strips.
        Dim Pan_Scenari_Lista(13) As Panel
        ' These arrays have 40 slots, but only 0 to 12 are used, and they are overwritten on each
        ' column pass. The controls are found later by Name, not through the arrays, so the Name
        ' pattern is the only link to the refresh method.
        Dim BTN_lista(39) As Button
        Dim BTN_etichetta(39) As Button
        Dim BTN_Web(39) As Button
        Dim BTN_time(39) As Button
        Dim BTN_password(39) As Button
        Dim BTN_badge(39) As Button
        Dim BTN_tipo(39) As Button
        Dim lbl_etichetta(39) As Label
        Dim lbl_sede(39) As Label
        Dim lbl_data_etichetta(39) As Label


        ' The strips start at y 78 and step by 50 (78, 128 … 678). The button rows start at 42, so
        ' each strip sits just under a 32-pixel button (42 + 32 = 74).
        y_Y = 78
        For kk = 0 To 12
            Pan_Scenari_Lista(kk) = New Panel
            With Pan_Scenari_Lista(kk)
                .Name = "Pan_Scen" & Format(kk + 1, "")
                .Size = New Size(1321, 3)
                .Location = New Point(16, y_Y)
                ' Strips alternate colours by row: even rows are LightGray and odd rows LightBlue.
                If kk Mod 2 = 0 Then
                    .BackColor = Color.LightGray
                Else
                    .BackColor = Color.LightBlue
                End If
            End With
            Me.Controls.Add(Pan_Scenari_Lista(kk))
            y_Y = y_Y + 50
        Next kk

        Dim ix As Integer
        ' Three columns of 13 rows each, numbered kk + 1 + 13 * ix. For example, ix = 1 and kk = 0
        ' gives scenario 14, and ix = 2 and kk = 12 gives 39.
        For ix = 0 To 2
            y_Y = 42
            For kk = 0 To 12

                ' Each column starts at its own x; x is then advanced across the row as controls
                ' are placed.
                If ix = 0 Then x = 14
                If ix = 1 Then x = 460
                If ix = 2 Then x = 900

                'PULSANTE NOME SCENARIO-----------------------------------------------------------------------------------
                'genera dinamicamente i pulsanti
                BTN_lista(kk) = New Button
                With BTN_lista(kk)
                    ' The numeric suffix is the scenario number, and Aggiorna_scenario_Web_RunTime
                    ' rebuilds exactly these names to find the button.
                    .Name = "Button_lista" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(32, 32)
                    .Location = New Point(x, y_Y)
                    .Enabled = True
                    .Text = Format(kk + 1 + 13 * ix, "")
                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro
                End With
                ' All 39 number buttons share one Click handler, so the handler must tell them
                ' apart from the sender.
                AddHandler BTN_lista(kk).Click, AddressOf Button_lista_Click
                Me.Controls.Add(BTN_lista(kk))

                ' For column 0 the row lays out as: number button 14, labels 54, type 154,
                ' password 184, badge 214, web 250, time 280, and date label 310. The 140-wide
                ' date label ends at 450, before column 1 starts at 460.
                x = x + 40

                lbl_etichetta(kk) = New Label
                With lbl_etichetta(kk)
                    .Name = "Label_Etichetta" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(90, 20)
                    ' The description label sits 2 pixels above the row and the site label 18
                    ' below it, stacked in the same 90-wide slot.
                    .Location = New Point(x, y_Y - 2)
                    .Font = New Font("Century Gothic", 8, FontStyle.Bold)
                    .Text = "----"
                End With

                Me.Controls.Add(lbl_etichetta(kk))

                lbl_sede(kk) = New Label
                With lbl_sede(kk)
                    .Name = "Label_Sede" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(90, 20)
                    .Location = New Point(x, y_Y + 18)
                    .Font = New Font("Century Gothic", 8, FontStyle.Bold)

                    .Text = "----"
                End With

                Me.Controls.Add(lbl_sede(kk))


                'SCENARIO TYPE----------------------

                x = x + 100


                BTN_tipo(kk) = New Button
                With (BTN_tipo(kk))
                    .Name = "Button_tipo" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(30, 30)
                    .Location = New Point(x, y_Y)
                    ' The type, password, badge, web and time buttons are created disabled; the
                    ' refresh enables them only for scenarios that are in use and have a site.
                    .Enabled = False

                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro

                End With
                AddHandler BTN_tipo(kk).Click, AddressOf Button_tipo_Click
                Me.Controls.Add(BTN_tipo(kk))

                'PULSANTE_PASSWORD----------------------

                x = x + 30

                BTN_password(kk) = New Button
                With BTN_password(kk)
                    .Name = "Button_password" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(30, 30)
                    .Location = New Point(x, y_Y)
                    .Enabled = False

                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro

                End With
                AddHandler BTN_password(kk).Click, AddressOf Button_password_Click
                Me.Controls.Add(BTN_password(kk))

                x = x + 30

                BTN_badge(kk) = New Button
                With BTN_badge(kk)
                    .Name = "Button_badge" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(36, 30)
                    .Location = New Point(x, y_Y)
                    .Enabled = False

                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro

                End With

                AddHandler BTN_badge(kk).Click, AddressOf Button_badge_Click
                Me.Controls.Add(BTN_badge(kk))


                '-----------------------------------------------------------------------------------------------------------



                'PULSANTE WEB---------------------------------------

                x = x + 36

                BTN_Web(kk) = New Button
                With BTN_Web(kk)
                    .Name = "Button_web" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(30, 30)
                    .Location = New Point(x, y_Y)
                    .Enabled = False
                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro

                End With

                AddHandler BTN_Web(kk).Click, AddressOf Button_web_Click
                Me.Controls.Add(BTN_Web(kk))

                'PULSANTE INSERISCI ORARIO------------------------------------------------------


                x = x + 30
                BTN_time(kk) = New Button
                With BTN_time(kk)
                    .Name = "Button_time" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(30, 30)
                    .Location = New Point(x, y_Y)
                    .Enabled = False
                    .BackgroundImageLayout = ImageLayout.Stretch ' icona al centro

                End With

                AddHandler BTN_time(kk).Click, AddressOf Button_time_Click
                Me.Controls.Add(BTN_time(kk))

                x = x + 30

                lbl_data_etichetta(kk) = New Label
                With lbl_data_etichetta(kk)
                    .Name = "Label_data_Etichetta" & Format(kk + 1 + 13 * ix, "")
                    .Size = New Size(140, 20)
                    .Location = New Point(x, y_Y + 7)
                    .ForeColor = Color.Gray
                    .Font = New Font("Century Gothic", 8, FontStyle.Bold)

                End With

                Me.Controls.Add(lbl_data_etichetta(kk))

                ' Each row sits 50 pixels below the previous one, the same step as the separator
                ' strips.
                y_Y = y_Y + 50

            Next kk
        Next ix
        '=================================================================================================================================
        Aggiorna_scenario_Web_RunTime("TUTTI")
        '=================================================================================================================================

Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub


    ''' <summary>
    ''' Queries the Scenari table into Lista_Scenari, collects the 39 row controls by name, and
    ''' repaints the chosen rows: colours, visibility, icons, description, site name and the
    ''' time/day text.
    ''' </summary>
    Public Sub Aggiorna_scenario_Web_RunTime(ByVal Aggiorna As String)
        ' ----------------------------------------------------------------------------------
        'Aggiorna = "TUTTI" tutti i Web e Run Time senza nessun richiamo di menu esterno
        'Aggiorna = "SINGOLO" -  aggiorna solo quello selezionato 
        ' ----------------------------------------------------------------------------------


        On Error GoTo Errore
        Dim x, ix As Integer
        Dim Lista_lbl_etichetta As New List(Of Label)
        Dim Lista_lbl_sede As New List(Of Label)
        Dim Lista_lbl_data_etichetta As New List(Of Label)
        Dim Lista_Web As New List(Of Button)
        Dim Lista_Time As New List(Of Button)
        Dim Lista_Tipo As New List(Of Button)
        Dim Lista_Parole_Chiave As New List(Of Button)
        Dim Lista_Password As New List(Of Button)
        Dim Lista_abilita_Badge As New List(Of Button)

        Dim Testo_set As String
        Dim set_val(6) As Boolean
        Dim TESTO_DATA As String
        Dim Lista_sede As New List(Of Panel)

        '---------------------------------------------------------------------------------------
        'Carico l'ultima disposizione scenari senza dover riaccedere al db
        '---------------------------------------------------------------------------------------

        Lista_Scenari = ScenariTableAdapter.GetData

        ' "TUTTI" refreshes rows 0..38. "SINGOLO" refreshes the current row. Any
        ' other value leaves x and ix at 0, so only row 0 is refreshed.
        If Aggiorna = "TUTTI" Then
            x = 0
            ix = 38
        End If
        If Aggiorna = "SINGOLO" Then
            ' Contatore_scenario is used as a 0-based row index for both start and end, so exactly
            ' one row is painted.
            x = Contatore_scenario
            ix = Contatore_scenario
        End If

        ' The lists are filled in scenario-number order 1 to 39, so list index kk is number kk + 1
        ' and matches Lista_Scenari row kk. A missing name yields Nothing, and using that entry
        ' later raises an error that the handler catches.
        For kkk As Integer = 0 To 2
            For k As Integer = 1 To 13
                Lista_lbl_etichetta.Add(Me.Controls("Label_Etichetta" & Format(k + kkk * 13, "")))
                Lista_lbl_sede.Add(Me.Controls("Label_Sede" & Format(k + kkk * 13, "")))
                Lista_lbl_data_etichetta.Add(Me.Controls("Label_data_Etichetta" & Format(k + kkk * 13, "")))
                Lista_Tipo.Add(Me.Controls("Button_tipo" & Format(k + kkk * 13, "")))
                ' Lista_Web holds the Button_lista number buttons, while Lista_Parole_Chiave holds
                ' the Button_web buttons.
                Lista_Web.Add(Me.Controls("Button_lista" & Format(k + kkk * 13, "")))
                Lista_Time.Add(Me.Controls("Button_time" & Format(k + kkk * 13, "")))
                Lista_Parole_Chiave.Add(Me.Controls("Button_web" & Format(k + kkk * 13, "")))
                Lista_Password.Add(Me.Controls("Button_password" & Format(k + kkk * 13, "")))
                Lista_abilita_Badge.Add(Me.Controls("Button_badge" & Format(k + kkk * 13, "")))
            Next k
        Next kkk

        ' Row kk of the table paints the controls of scenario kk + 1. The table needs at least ix
        ' + 1 rows; otherwise Rows(kk) raises an error and the handler ends the loop at that row.
        For kk = x To ix

            ' A scenario marked "Non in Uso" or lacking a Sede keeps only its number button,
            ' enabled and in neutral colours. Its labels' text and the date label's visibility are
            ' left as they were.
            If Lista_Scenari.Rows(kk)("Tipo") = "Non in Uso" Or IsDBNull(Lista_Scenari.Rows(kk)("Sede")) Then
                ' NO WEB - NO RUN - RITORNA A FINE CICLO

                Lista_Web(kk).BackColor = Color.Gainsboro
                Lista_Web(kk).ForeColor = Color.DarkSlateBlue
                Lista_Web(kk).Enabled = True
                Lista_Web(kk).Visible = True
                Lista_Tipo(kk).Visible = False
                Lista_Time.Item(kk).Visible = False
                Lista_Parole_Chiave.Item(kk).Visible = False
                Lista_Password.Item(kk).Visible = False
                Lista_abilita_Badge.Item(kk).Visible = False

            Else
                ' Scenarios of another site stay visible but disabled and greyed, with their extra
                ' buttons and date hidden; only Master_sede scenarios get the full set. The label
                ' texts below are still filled for both cases.
                If Lista_Scenari.Rows(kk)("Sede") <> Master_sede Then
                    Lista_Web(kk).BackColor = Color.LightGray
                    Lista_Web(kk).ForeColor = Color.LightGray
                    Lista_lbl_etichetta(kk).ForeColor = Color.LightGray
                    Lista_lbl_sede(kk).ForeColor = Color.Gray
                    Lista_Web(kk).Enabled = False
                    Lista_Web(kk).Visible = True
                    Lista_Tipo(kk).Visible = False
                    Lista_Time.Item(kk).Visible = False
                    Lista_Parole_Chiave.Item(kk).Visible = False
                    Lista_Password.Item(kk).Visible = False
                    Lista_abilita_Badge.Item(kk).Visible = False
                    Lista_lbl_data_etichetta(kk).Visible = False

                Else
                    Lista_Web(kk).BackColor = Color.LightSkyBlue
                    Lista_Web(kk).ForeColor = Color.WhiteSmoke
                    Lista_lbl_etichetta(kk).ForeColor = Color.DarkSlateGray
                    Lista_lbl_sede(kk).ForeColor = Color.DarkSlateGray
                    Lista_Web(kk).Enabled = True
                    Lista_Web(kk).Visible = True
                    Lista_Tipo(kk).Visible = True
                    Lista_Time.Item(kk).Visible = True
                    Lista_Parole_Chiave.Item(kk).Visible = True
                    Lista_Password.Item(kk).Visible = True

                    Lista_abilita_Badge.Item(kk).Visible = True
                    Lista_lbl_data_etichetta(kk).Visible = True

                End If

                ' A missing description shows "----".
                If Not IsDBNull(Lista_Scenari.Rows(kk)("Descrizione")) Then Lista_lbl_etichetta(kk).Text = Lista_Scenari.Rows(kk)("Descrizione") Else Lista_lbl_etichetta(kk).Text = "----"

                ' The site name comes from a per-row adapter query using the stored site ID.
                If Not IsDBNull(Lista_Scenari.Rows(kk)("Sede")) Then Lista_lbl_sede(kk).Text = SediTableAdapter.RestituisceSededa_ID_Sede(Lista_Scenari.Rows(kk)("Sede")) Else Lista_lbl_sede(kk).Text = "----"

                '...............................................................
                'costruisce data scenario per visualizzazione su etichetta
                '...............................................................

                Testo_set = ""

                ' Set1 to Set7 are the seven weekdays, Monday to Sunday, shown by their Italian
                ' initials. A DBNull here fails the Boolean conversion and goes to the handler.
                set_val(0) = Lista_Scenari.Rows(kk)("Set1")
                set_val(1) = Lista_Scenari.Rows(kk)("Set2")
                set_val(2) = Lista_Scenari.Rows(kk)("Set3")
                set_val(3) = Lista_Scenari.Rows(kk)("Set4")
                set_val(4) = Lista_Scenari.Rows(kk)("Set5")
                set_val(5) = Lista_Scenari.Rows(kk)("Set6")
                set_val(6) = Lista_Scenari.Rows(kk)("Set7")

                ' Each day adds its letter in spaces when set, or " - " when not. For example,
                ' only Set1 and Set7 give " L  -  -  -  -  -  D ".
                For r As Integer = 0 To 6
                    If set_val(r) Then
                        Select Case r
                            Case 0
                                Testo_set = Testo_set & " L "
                            Case 1
                                Testo_set = Testo_set & " M "
                            Case 2
                                Testo_set = Testo_set & " M "
                            Case 3
                                Testo_set = Testo_set & " G "
                            Case 4
                                Testo_set = Testo_set & " V "
                            Case 5
                                Testo_set = Testo_set & " S "
                            Case 6
                                Testo_set = Testo_set & " D "
                        End Select
                    Else
                        Testo_set = Testo_set & " - "
                    End If
                Next r

                If Not IsDBNull(Lista_Scenari.Rows(kk)("Orario")) Then
                    ' "HH':'mm" gives a 24-hour time with a literal colon, for example 07:05.
                    TESTO_DATA = Format(Lista_Scenari.Rows(kk)("Orario"), "HH':'mm")
                Else
                    TESTO_DATA = "--:--"
                End If

                '-------------------------------------------------------------------------------------

                Lista_Parole_Chiave.Item(kk).Enabled = True
                ' The extra buttons are enabled for both in-site and other-site rows, though they
                ' stay hidden for the latter.
                Lista_Time.Item(kk).Enabled = True
                Lista_Tipo.Item(kk).Enabled = True
                Lista_Password.Item(kk).Enabled = True
                Lista_abilita_Badge.Item(kk).Enabled = True

                ' Each flag (Time, Web, Password, Abilita_Badge) picks an on or off icon. An
                ' active Time flag also turns the date text red.
                If Lista_Scenari.Rows(kk)("Time") = True Then
                    Lista_Time.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/orologio.jpg")
                    Lista_lbl_data_etichetta(kk).ForeColor = Color.Red
                    Lista_lbl_data_etichetta(kk).BackColor = Color.Transparent
                Else
                    Lista_Time.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/orologiooff.jpg")
                    Lista_lbl_data_etichetta(kk).ForeColor = Color.Gray
                    Lista_lbl_data_etichetta(kk).BackColor = Color.Transparent
                End If

                If Lista_Scenari.Rows(kk)("Web") = True Then
                    Lista_Parole_Chiave.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/web.png")
                Else
                    Lista_Parole_Chiave.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/weboff.png")
                End If

                If Lista_Scenari.Rows(kk)("Password") = True Then
                    Lista_Password.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedi.png")
                Else
                    Lista_Password.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedioff.png")
                End If


                If Lista_Scenari.Rows(kk)("Abilita_Badge") = True Then
                    Lista_abilita_Badge.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-Badge-ON.png")
                Else
                    Lista_abilita_Badge.Item(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-Badge-Off.png")

                End If



                ' Tipo picks the type icon; any value not listed leaves the button's previous
                ' background image unchanged.
                Select Case Lista_Scenari.Rows(kk)("Tipo")
                    Case "Automazione"
                        Lista_Tipo(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                    Case "Clima"
                        Lista_Tipo(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                    Case "Luce"
                        Lista_Tipo(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
                    Case "Sicurezza"
                        Lista_Tipo(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")
                    Case "Tecnologico"
                        Lista_Tipo(kk).BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                End Select

                ' For example, Orario 07:30 with only Set1 and Set7 gives "07:30   L  -  -  -  -
                ' -  D ".
                Lista_lbl_data_etichetta(kk).Text = TESTO_DATA & "  " & Testo_set

            End If

        Next

        ' After a full refresh the binding position and Contatore_scenario return to the first
        ' scenario, so a following "SINGOLO" call repaints row 0 until the counter is changed
        ' elsewhere.
        If Aggiorna = "TUTTI" Then
            Scenari_BindingSource.Position = 0
            Contatore_scenario = 0
        End If

Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita

    End Sub

End Class
