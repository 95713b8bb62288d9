' Loads the map view of the selected node and builds the alarm panel of a security control unit.
' The form's Load handler fills the dataset tables and sets up the connection and test controls
' from the offline flag and Serial_temp. It then binds the node's peripherals to Lista_Comandi
' and, for each row with a stored position, adds a button icon to the form, plus a number label
' and a description label when the peripheral has a number. Load_Pannello_Allarmi uses the
' Sicurezza tables filled by Load, together with Nodo_selezionato and Periferiche_row. It adds
' input and sector controls whose names later code can look up.
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

#Region "Dichiarazione"
    'Localizza le informazioni sulla periferica.
#End Region

#Region "Caricamento del Form Mappe ed Inizializzazione"

    Private Sub Form_Mappe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error below jumps to Errore, which shows the message and leaves through
        ' Uscita. Icons and labels already added to the form stay there.
        On Error GoTo Errore
        Dim x, y As Integer
        Dim a As Button
        Dim e1 As Label
        Dim Tipo_pericela As String
        Dim t_nodo As DataTable
        Dim albero_tecnico_nodo As New DataTable

        ' The Sicurezza tables are filled here because Load_Pannello_Allarmi resolves its IDs with
        ' FindBy methods, which search only this local DataSet.
        Me.SediTableAdapter.Fill(Me.DatiDataSet.Sedi)
        Me.AzioneTableAdapter.Fill(Me.DatiDataSet.Azione)
        Me.PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)
        Me.NodoTableAdapter.Fill(Me.DatiDataSet.Nodo)
        Me.Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
        Me.Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
        Me.GroupBox_Inserisci_Azioni.Visible = False
        Me.Messaggio.Text = ""

        ' A node number above 249 stops loading after the tables are filled. The connection
        ' controls, grids and map icons are then left untouched.
        If Nodo_selezionato > 249 Then
            Exit Sub
        End If

        ' ID_NODO selects the peripherals bound further down. The first row of t_nodo supplies the
        ' A_In1 to A_In4 flags that choose the alarm icon images.
        Me.ID_NODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
        t_nodo = NodoTableAdapter.EstraiParametroNodo(Nodo_selezionato)

        Me.Button_com.Visible = False
        Me.seriale_setup.Visible = False
        Me.Tasto_conn = ""
        Me.Messaggio.Text = ""
        Me.Mex_comando.Visible = False

        ' When offline, the ID label shows "---", both Serial_temp entries are cleared and both
        ' test buttons are enabled. When online, two separate checks run, and if Serial_temp(1)
        ' matches neither list, Tasto_conn stays empty and the test buttons keep their current
        ' state.
        If stati_off_line = True Then
            Label_ID_nodo.Text = "---"
            Me.Immagine_nodo.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            Button_test_nodo.Enabled = True
            Button_test_master.Enabled = True

            Button_test_nodo.BackColor = Color.Teal
            Button_test_master.BackColor = Color.CornflowerBlue
        Else
            Me.Immagine_nodo.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/connessione.gif")
            ' A master connection marks Tasto_conn as "Test-Master", disables both test buttons
            ' and greys out the node one.
            If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then

                Me.Tasto_conn = "Test-Master"
                Me.Button_test_nodo.Enabled = False
                Me.Button_test_master.Enabled = False

                Me.Button_test_nodo.BackColor = Color.Silver
                Me.Button_test_master.BackColor = Color.CornflowerBlue
                Me.Label_ID_nodo.Text = Serial_temp(1)
            End If

            ' A node connection shows the connection type and the node number in the label, for
            ' example "Nodo Usb - 12".
            If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                Me.Tasto_conn = "Test-Nodo"
                Me.Button_test_nodo.Enabled = False
                Me.Button_test_master.Enabled = False

                Me.Button_test_nodo.BackColor = Color.Teal
                Me.Button_test_master.BackColor = Color.Silver
                Label_ID_nodo.Text = Serial_temp(1) & " - " & Nodo_selezionato
            End If
        End If

        ' A new BindingSource is created on every load. The grid's columns come from the schema of
        ' this query, so every column name used below must exist in its result.
        Posizione = New BindingSource
        '**********************************************************************
        Posizione.DataSource = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO)

        Lista_Comandi.DataSource = Posizione
        '**********************************************************************

        Periferica_Edit1.Items.Clear()
        ' Each edit combo is emptied, deselected and disabled, so the user must pick again after
        ' every load.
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

        '######################################################################
        Dato_H_Edit_Test.Items.Clear()
        Dato_H_Edit_Test.SelectedIndex = -1
        Dato_H_Edit_Test.Text = ""
        Dato_H_Edit_Test.Enabled = False

        Dato_L_Edit_Test.Items.Clear()
        Dato_L_Edit_Test.SelectedIndex = -1
        Dato_L_Edit_Test.Text = ""
        Dato_L_Edit_Test.Enabled = False
        '######################################################################

        Nodo_edit1.Text = ""
        Nodo_edit1.Items.Clear()

        ' The node combo fills itself only when it is activated. Its rows are the nodes of
        ' Master_sede, with the four listed columns.
        Nodo_edit1.LoadingType = MTGCComboBox.CaricamentoCombo.ComboBoxAttivata '0=manuale;1=quando attivata ComboBox; 2 = sempre.
        Nodo_edit1.SourceDataString = New String() {"Numero", "Descrizione", "Tipo_Nodo", "ID_Nodo"}
        Nodo_edit1.SourceDataTable = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
        Nodo_edit1.SelectedIndex = -1

        'POPOLA COMBO DELLA LISTA PERIFERICHE SUL TAB SETUP
        '_______________________________________________________________________
        Dim coloneName As New DataColumn
        ' The setup table has two text columns: the type code and its description.
        coloneName.DataType = System.Type.GetType("System.String")
        coloneName.ColumnName = "Tipo"
        albero_tecnico_nodo.Columns.Add(coloneName)

        coloneName = New DataColumn
        coloneName.DataType = System.Type.GetType("System.String")
        coloneName.ColumnName = "Descrizione"
        albero_tecnico_nodo.Columns.Add(coloneName)

        Dim row As DataRow

        ' Type codes 1 to 63 are converted, and "X" marks a code with no type, which is skipped.
        ' The remaining rows are sorted by description before being bound.
        For i = 1 To 63
            Tipo_pericela = converti_tipo_periferica_stringa(i)
            If Tipo_pericela <> "X" Then
                row = albero_tecnico_nodo.NewRow()
                row("Tipo") = Tipo_pericela
                row("Descrizione") = descrizione_tipo_periferica(Tipo_pericela)
                albero_tecnico_nodo.Rows.Add(row)
            End If
        Next
        Call OrdinaTabella(albero_tecnico_nodo, "Descrizione")

        Me.Lista_Periferiche.DataSource = albero_tecnico_nodo

        ' Sorting by header click is disabled so the row order stays the order of the bound table.
        For i = 0 To Lista_Periferiche.Columns.Count - 1
            Me.Lista_Periferiche.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Me.Lista_Periferiche.Columns("Tipo").DisplayIndex = 0
        Me.Lista_Periferiche.Columns("Descrizione").DisplayIndex = 1

        Me.Lista_Periferiche.Columns("Tipo").Width = 90
        Me.Lista_Periferiche.Columns("Descrizione").Width = 180
        '_______________________________________________________________________

        For i = 0 To Me.Lista_Comandi.Columns.Count - 1
            Lista_Comandi.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Columns are reordered and all but Tipo, Numero and Descrizione are hidden. The hidden
        ' ones are still read by name in the icon loop below.
        Me.Lista_Comandi.Columns("ID_Periferiche").DisplayIndex = 0
        Me.Lista_Comandi.Columns("Tipo").DisplayIndex = 1
        Me.Lista_Comandi.Columns("Numero").DisplayIndex = 2
        Me.Lista_Comandi.Columns("Descrizione").DisplayIndex = 3
        Me.Lista_Comandi.Columns("Nodo").DisplayIndex = 4
        Me.Lista_Comandi.Columns("Seriale").DisplayIndex = 5
        Me.Lista_Comandi.Columns("Attuatore").DisplayIndex = 6
        Me.Lista_Comandi.Columns("Posizione_X").DisplayIndex = 7
        Me.Lista_Comandi.Columns("Posizione_Y").DisplayIndex = 8
        Me.Lista_Comandi.Columns("Posizione_XM").DisplayIndex = 9
        Me.Lista_Comandi.Columns("Posizione_YM").DisplayIndex = 10
        Me.Lista_Comandi.Columns("Classe").DisplayIndex = 11
        Me.Lista_Comandi.Columns("Nuovo_Inserimento").DisplayIndex = 12
        Me.Lista_Comandi.Columns("ID_Periferiche").Visible = False
        Me.Lista_Comandi.Columns("Tipo").Width = 90
        Me.Lista_Comandi.Columns("Numero").Width = 50
        Me.Lista_Comandi.Columns("Descrizione").Width = 180
        Me.Lista_Comandi.Columns("Nodo").Visible = False
        Me.Lista_Comandi.Columns("Seriale").Visible = False
        Me.Lista_Comandi.Columns("Attuatore").Visible = False
        Me.Lista_Comandi.Columns("Posizione_X").Visible = False
        Me.Lista_Comandi.Columns("Posizione_Y").Visible = False
        Me.Lista_Comandi.Columns("Posizione_XM").Visible = False
        Me.Lista_Comandi.Columns("Posizione_YM").Visible = False
        Me.Lista_Comandi.Columns("Classe").Visible = False
        Me.Lista_Comandi.Columns("Nuovo_Inserimento").Visible = False
        Me.Lista_Comandi.Columns("Descrizione").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.Lista_Comandi.Columns("Numero").DefaultCellStyle.ForeColor = Color.Green

        ' With no peripherals on this node, a message is shown and no icons are drawn.
        If Lista_Comandi.Rows.Count = 0 Then
            MessaggioComunicazione("Nessun periferica in Elenco !!!", True, True, 2000)
            Exit Sub
        End If

        '***********************************************************************************
        For i = 0 To Lista_Comandi.Rows.Count - 1
            'Controllo se ci sono posizioni X,Y valide da LEGGERE quindi assegno ad X,Y una posizione x caricare l'ICONA sulla Mappa

            If IsDBNull(Lista_Comandi.Rows(i).Cells("Posizione_X").Value) Then GoTo Salto_riga

            ' Rows with a null Posizione_X are skipped through Salto_riga. For the rest, x and y
            ' become the icon's top-left corner on the form.
            x = Lista_Comandi.Rows(i).Cells("Posizione_X").Value
            y = Lista_Comandi.Rows(i).Cells("Posizione_Y").Value

            '*****************************************************************************
            ' GENERO L'ICONA DELLA PERIFERICA DA INSERIRE NELLA MAPPA

            a = New Button
            With a
                ' The icon name is "Icona" followed by the peripheral ID, so the icon can later be
                ' found by name in Me.Controls.
                .Name = "Icona" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")
                ' A peripheral with Numero 0 gets a 19x19 icon and, as the check further down
                ' shows, no labels. Numbered ones get a 35x35 icon.
                If Lista_Comandi.Rows(i).Cells("Numero").Value = 0 Then
                    .Size = New Size(19, 19)
                Else
                    .Size = New Size(35, 35)
                End If
                .Location = New Point(x, y)
                .Visible = True
                .BackgroundImageLayout = ImageLayout.Stretch

                ' A peripheral with no type shows as an aquamarine button whose text is its ID,
                ' with no background image.
                If IsDBNull(Lista_Comandi.Rows(i).Cells("Tipo").Value) Then
                    .BackColor() = Color.Aquamarine
                    .Text = Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")
                Else


                    Dim fileinp As String
                    ' Only the four node alarm types choose between the two files. For example,
                    ' type "AL2NODO" with A_In2 True loads Resources/AllarmON.png, and with A_In2
                    ' False it loads AllarmOFF.png.
                    fileinp = "OFF" ' Assegno uno stato qualsiasi tanto viene successivamente forzato! 

                    Select Case Lista_Comandi.Rows(i).Cells("Tipo").Value
                        Case "AL1NODO"
                            If t_nodo.Rows(0).Item("A_In1") = True Then
                                fileinp = "ON"
                            End If
                            .BackgroundImage() = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Allarm" & fileinp & ".png")
                        Case "AL2NODO"
                            If t_nodo.Rows(0).Item("A_In2") = True Then
                                fileinp = "ON"
                            End If
                            .BackgroundImage() = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Allarm" & fileinp & ".png")
                        Case "AL3NODO"
                            If t_nodo.Rows(0).Item("A_In3") = True Then
                                fileinp = "ON"
                            End If
                            .BackgroundImage() = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Allarm" & fileinp & ".png")
                        Case "AL4NODO"
                            If t_nodo.Rows(0).Item("A_In4") = True Then
                                fileinp = "ON"
                            End If
                            .BackgroundImage() = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Allarm" & fileinp & ".png")
                        Case Else
                            ' Every other type uses the base name returned by Immag_Periferiche
                            ' with "ON.png" appended, so its icon always starts in the ON image.
                            .BackgroundImage() = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Lista_Comandi.Rows(i).Cells("Tipo").Value) & "ON.png")
                    End Select
                End If

            End With

            ' Every icon gets the same three mouse handlers, and the icon's name carries the
            ' peripheral ID.
            AddHandler a.MouseMove, AddressOf Nuovo_MouseMove
            AddHandler a.MouseUp, AddressOf Nuovo_MouseUp
            AddHandler a.MouseDown, AddressOf Nuovo_MouseDown

            ' Icons are added to the form itself, so their positions are in form coordinates.
            Me.Controls.Add(a)

            ' The number and description labels are created only for peripherals whose Numero is
            ' not 0.
            If Lista_Comandi.Rows(i).Cells("Numero").Value <> 0 Then

                '*****************************************************************************
                ' GENERO L'ETICHETTA X IL NUMERO PERIFERICA
                e1 = New Label
                With e1
                    .Name = "Et_Num" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")
                    .TextAlign = ContentAlignment.BottomCenter
                    .Text = Format(Lista_Comandi.Rows(i).Cells("Numero").Value, "")
                    .Font = New Font("Century Gothic", 8, FontStyle.Bold)
                    .ForeColor = Color.DarkSlateBlue
                    .BackColor = Color.Transparent
                    .Visible = True
                End With
                Me.Controls.Add(e1)
                ' The number label is positioned after it is added, by looking it up by name. It
                ' sits 58 px left of and 10 px above the icon: an icon at (200,100) puts it at
                ' (142,90).
                Me.Controls("Et_Num" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")).Location = New Point(x - 58, y - 10)
                '*****************************************************************************
                ' GENERO LA LABEL DA INSERIRE NELLA MAPPA

                e1 = New Label
                With e1
                    .Name = "Etichetta" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")
                    .TextAlign = ContentAlignment.BottomCenter
                    .Text = Lista_Comandi.Rows(i).Cells("Descrizione").Value
                    .Font = New Font("Century Gothic", 7, FontStyle.Regular)
                    .ForeColor = Color.Black
                    .BackColor = Color.Transparent
                End With

                Me.Controls.Add(e1)
                ' The description label starts at x minus half its width plus 12, and 25 px below
                ' the icon. No size is set, so a code-created label keeps its default width of
                ' 100: an icon at (200,100) gives (162,125).
                Me.Controls("Etichetta" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")).Location = New Point(x - Int(Me.Controls("Etichetta" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value, "")).Width / 2) + 12, y + 25)
            End If

' Target of the skip for rows without a position. The loop then moves on to the next row.
Salto_riga:
        Next
        '***********************************************************************************

Uscita:
        ' Normal exit, and also the exit taken after an error.
        Exit Sub
Errore:
        ' Shows the error text. Resume Uscita clears the error and leaves the handler.
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Builds, only once, the labels and state buttons for the inputs and sectors of the control
    ''' unit in Centrale_tipo. Each description is looked up by number, for the peripheral in
    ''' Periferiche_row and the node in Nodo_selezionato.
    ''' </summary>
    Private Sub Load_Pannello_Allarmi()
        'Genera l'interfaccia di visualizzazione degli angoli di sicurezza

        Dim i As Integer
        Dim e1 As New Label
        ' q has room for 32 input buttons and B for 16 sector buttons. At most 8 sectors are ever
        ' created.
        Dim q(31), B(15) As Button
        Dim prima_colonna, seconda_colonna, num_ingr, num_settori As Integer


        ' The technical panel is hidden even when the alarm panel already exists.
        Panel_tecnico_sic.Visible = False


        ' Because of this check, a later change of Centrale_tipo does not rebuild the panel, and
        ' the controls from the first build stay.
        If Not IsNothing(Panel_Allarmi.Controls.Item("Stato_ingresso1")) Then
            Exit Sub 'Le Label sono gia state caricate
        End If

        ' The control unit type sets the number of inputs and sectors. An unknown type returns
        ' without creating any control.
        Select Case Centrale_tipo.Text
            Case "ELIOS", "NET8/32"
                num_ingr = 16 : num_settori = 4
            Case "AKITA08"
                num_ingr = 8 : num_settori = 4
            Case "PREGIO", "ETR100", "VILLEGGIO", "NET5"
                num_ingr = 32 : num_settori = 8
            Case Else
                Exit Sub
        End Select

        ' Starting x and y of the first input row inside Panel_Allarmi.
        prima_colonna = 40
        seconda_colonna = 103

        'INGRESSI
        For i = 0 To num_ingr - 1
            ' From the 17th input on, a second column starts at x 261 and y resets to 103. This
            ' lays out 32 inputs as two columns of 16, each row 22 px below the previous one.
            If i = 16 Then prima_colonna = 261 : seconda_colonna = 103

            '*****************************************************************************
            ' GENERO L'ETICHETTA X IL NUMERO INGRESSO
            e1 = New Label
            With e1
                .Name = "Numero_Ingresso" & Format(i + 1, "")
                .Size = New Size(22, 19)
                ' Numbers below 10 are zero-padded, so input 7 shows "07".
                If i + 1 < 10 Then
                    .Text = "0" + Format(i + 1, "")
                Else
                    .Text = Format(i + 1, "")
                End If
                .Location = New Point(prima_colonna, seconda_colonna)
                .Font = New Font("Century Gothic", 8, FontStyle.Bold)
                .ForeColor = Color.DarkGreen
                .BackColor = Color.Azure
                .Visible = True
            End With
            Panel_Allarmi.Controls.Add(e1)
            '----------------------------------------
            'Inserimento delle descrizione dell'ingresso
            e1 = New Label
            With e1
                .Name = "Etichetta_Ingresso" & Format(i + 1, "")
                ' The scalar query takes the input number plus the peripheral and node numbers as
                ' text. A non-Nothing result is used as the ID_Ingressi key, and a missing result
                ' shows "--".
                If Not IsNothing(Sicurezza_IngressiTableAdapter.Esiste_Valore_Id_ingressoScalarQuery(i + 1, Format(Periferiche_row("Numero"), ""), Format(Nodo_selezionato, ""))) Then
                    Dim F As Integer = Sicurezza_IngressiTableAdapter.Esiste_Valore_Id_ingressoScalarQuery(i + 1, Format(Periferiche_row("Numero"), ""), Format(Nodo_selezionato, ""))
                    ' FindByID_Ingressi searches the Sicurezza_Ingressi rows filled in Load and
                    ' returns the matching row.
                    Dim rec_ingresso As DatiDataSet.Sicurezza_IngressiRow = Me.DatiDataSet.Sicurezza_Ingressi.FindByID_Ingressi(F)

                    .Text = rec_ingresso("Descrizione")
                Else
                    .Text = "--"
                End If
                .Location = New Point(prima_colonna + 40, seconda_colonna)
                .Font = New Font("Century Gothic", 8, FontStyle.Bold)
                .ForeColor = Color.DarkSlateBlue
                .BackColor = Color.Transparent
                .Visible = True
            End With
            Panel_Allarmi.Controls.Add(e1)
            '****************************************************************************
            'GENERAZIONE DEI BUTTON DI STATO

            q(i) = New Button
            With q(i)
                .Name = "Stato_ingresso" & Format(i + 1, "")
                .Size = New Size(21, 19)
                .Location = New Point(prima_colonna + 140, seconda_colonna)

                .BackgroundImageLayout = ImageLayout.Stretch
            End With
            AddHandler q(i).Click, AddressOf Me.Stato_ingresso_Click

            Panel_Allarmi.Controls.Add(q(i))

            seconda_colonna = seconda_colonna + 22
        Next

        'SETTORI
        prima_colonna = 140
        ' Sector buttons stay at x 140 and step down 22 px from y 25. The fifth sector resets y,
        ' so sectors 1 to 4 go to GroupBox_area_1 and sectors 5 to 8 to GroupBox_area_2. For
        ' example, sector 6 lands at (140,47) in area 2.
        seconda_colonna = 25
        For i = 0 To num_settori - 1
            If i = 4 Then seconda_colonna = 25

            B(i) = New Button
            With B(i)
                .Name = "Stato_insS" & Format(i + 1, "")
                .Size = New Size(21, 19)
                .Location = New Point(prima_colonna, seconda_colonna)
                .BackColor = Color.LightGray

            End With
            ' All sector buttons share one click handler and are named "Stato_insS" followed by
            ' the sector number.
            AddHandler B(i).Click, AddressOf Stato_insS_ClicK

            If i < 4 Then
                GroupBox_area_1.Controls.Add(B(i))
            Else
                GroupBox_area_2.Controls.Add(B(i))
            End If

            e1 = New Label
            With e1
                .Name = "Etichetta_S" & Format(i + 1, "")
                ' This uses the same lookup as the inputs, with the sector number as the first
                ' argument and the result used as the ID_Settori key.
                If Not IsNothing(Sicurezza_SettoriTableAdapter.Esiste_Valore_IdScalarQuery(i + 1, Format(Periferiche_row("Numero"), ""), Format(Nodo_selezionato, ""))) Then
                    Dim F As Integer = Sicurezza_SettoriTableAdapter.Esiste_Valore_IdScalarQuery(i + 1, Format(Periferiche_row("Numero"), ""), Format(Nodo_selezionato, ""))
                    Dim rec_settore As DatiDataSet.Sicurezza_SettoriRow = Me.DatiDataSet.Sicurezza_Settori.FindByID_Settori(F)
                    .Text = rec_settore("Descrizione")
                Else
                    .Text = "--"
                End If
                ' The sector description sits at x 30 on the same row as its button, inside the
                ' same group box.
                .Location = New Point(30, seconda_colonna)
                .Font = New Font("Century Gothic", 8, FontStyle.Bold)
                .ForeColor = Color.DarkSlateBlue
                .BackColor = Color.Transparent
                .Visible = True
            End With
            If i < 4 Then
                GroupBox_area_1.Controls.Add(e1)
            Else
                GroupBox_area_2.Controls.Add(e1)
            End If

            seconda_colonna = seconda_colonna + 22

        Next

    End Sub
#End Region

End Class
