' Drives the map form's pop-up menus for the peripheral held in Periferiche_row. Grafica_pan_menu
' handles a click at (x, y). Depending on the peripheral's type and which panels are open, it
' shows a message, refreshes the action editor, runs a connection test, or places the command
' panel and its two connector lines next to the click. Modulo_Azioni fills the ten action rows of
' the action editor, and Modulo_Azioni_Modifica loads the row picked by azione_sel into the edit
' drop-downs; both write into the shared azioni_ID_temp array. Elimina_Periferiche deletes a group
' of peripherals and re-lays out the survivors, and Verifica_aggi_NODO marks the selected node as
' changed on Form_MappeNodi. Every method traps errors with On Error GoTo, shows Err.Description
' in a message box and leaves the method.
Imports System.IO
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Public Class Form_Mappe
    Inherits Form

    ''' <summary>
    ''' Opens one action row for editing. It highlights the row chosen by azione_sel and disables
    ''' the other nine buttons. It then loads that action's node, peripheral and data values into
    ''' the four edit drop-downs and switches the save/delete button to save mode.
    ''' </summary>
    Private Sub Modulo_Azioni_Modifica()
        On Error GoTo Errore

        Dim Nodo_p As New DatiDataSet.PerifericheDataTable
        Dim Nodi_p As New DatiDataSet.PerifericheDataTable
        Dim Num_Periferica As Integer
        Dim Azioni As DataTable
        Dim Source_azione As New BindingSource
        Dim Source_perif As New BindingSource
        Dim Pulsanti_azioni() As Button = {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        Dim Testi_nodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim Testi_perif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim Testi_dato_H() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim Testi_dato_L() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}

        'mette in grigio tutte le altre azioni.....
        For i As Integer = 0 To 9
            ' Only the selected row stays clickable and is painted red. The four edit controls are
            ' enabled here and are not disabled again in the Else branch.
            If azione_sel = i Then
                Pulsanti_azioni(i).BackColor = Color.Red
                Pulsanti_azioni(i).Enabled = True
                Nodo_edit1.Enabled = True
                Periferica_Edit1.Enabled = True
                Dato_H_Edit1.Enabled = True
                Dato_L_Edit1.Enabled = True
            Else
                Pulsanti_azioni(i).BackColor = Color.Gray
                Pulsanti_azioni(i).Enabled = False
            End If
        Next

        'stabilisce il numero dell'azione 
        Azioni = AzioneTableAdapter.Azioni_della_Periferica(Periferiche_row.ID_Periferiche)

        'carica i rotoli 
        Source_azione.DataSource = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
        ' The handlers are detached so that setting SelectedIndex below does not fire the
        ' user-change logic. They are attached again only if execution reaches the AddHandler
        ' lines; an error in between jumps to Errore and skips them.
        RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged

        If Azioni.Rows.Count > 0 Then
            ' Rows(azione_sel) expects azione_sel to be below the number of action rows; otherwise
            ' the access raises an error that is handled at Errore.
            azioni_ID_temp(azione_sel) = CInt(Azioni.Rows(azione_sel).Item("ID_Azione"))

            ' The node list position is found by matching the action's Nodo value against the
            ' Numero column. When there is no match, the node and peripheral drop-downs are left
            ' as they are.
            If Source_azione.Find("Numero", Azioni.Rows(azione_sel).Item("Nodo")) <> -1 Then
                Nodo_edit1.SelectedIndex = Source_azione.Find("Numero", Azioni.Rows(azione_sel).Item("Nodo"))
                ' Col4 of the selected node item is the key used both to list the peripherals
                ' present on that node and to list them grouped by type. Both tables then feed
                ' Prepara_Rotolo_Periferiche, which fills Source_perif.
                Nodo_p = PerifericheTableAdapter.Periferiche_Presenti_Nodo(Nodo_edit1.SelectedItem.Col4)
                Nodi_p = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo(Nodo_edit1.SelectedItem.Col4)
                Prepara_Rotolo_Periferiche(Nodo_edit1, Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, Nodo_p, Nodi_p, Source_perif)
                Num_Periferica = Val(Azioni.Rows(azione_sel).Item("Periferica") - 192)
                ' Peripheral numbers below 192 are matched directly by Numero. From 192 upward the
                ' value is treated as a type code, offset by 192, and matched as text. For
                ' example, 195 gives Num_Periferica 3, and the lookup is for "T-3".
                If Azioni.Rows(azione_sel).Item("Periferica") < 192 Then
                    If Source_perif.Find("Numero", Azioni.Rows(azione_sel).Item("Periferica")) <> -1 Then
                        Periferica_Edit1.SelectedIndex = Source_perif.Find("Numero", Azioni.Rows(azione_sel).Item("Periferica"))
                    End If
                Else
                    Num_Periferica = Val(Azioni.Rows(azione_sel).Item("Periferica") - 192)
                    If Source_perif.Find("Numero", "T-" & Format(Num_Periferica)) <> -1 Then
                        Periferica_Edit1.SelectedIndex = Source_perif.Find("Numero", "T-" & Format(Num_Periferica))
                    End If
                End If

            End If
        End If
        ' The data drop-downs are rebuilt from whatever peripheral is now selected. This runs even
        ' when there were no actions, and it runs while the handlers are still detached.
        Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)
        Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, table_periferiche_modulo)
        AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        azione_edit = "Modifica"
        ' The icon path is built from the process's current working directory, not the
        ' executable's folder.
        Sal_Elim_Azione.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/Save.bmp")

Errore2:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Errore2

    End Sub
    ''' <summary>
    ''' Prepares and shows the action editor for the current peripheral. It clears all ten rows,
    ''' fills one row per stored action, records each action's ID in azioni_ID_temp and the row
    ''' count in azione_max, and then shows the group box centred on the form.
    ''' </summary>
    Private Sub Modulo_Azioni()
        On Error GoTo Errore

        Dim Testi_nodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim Testi_perif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim Testi_dato_H() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim Testi_dato_L() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}

        Dim GLx As Integer
        Dim GLy As Integer

        Dim Legami As DataTable

        ' Centring uses the difference between the form and group box sizes. The Double result is
        ' rounded when it is stored in the Integer; for example, (1000 - 401) / 2 = 299.5 becomes
        ' 300.
        GLx = (Me.Width - GroupBox_Inserisci_Azioni.Width) / 2
        GLy = (Me.Height - GroupBox_Inserisci_Azioni.Height) / 2

        Label_tipoper_azioni.Text = Periferica_principale(Periferiche_row.Item("Tipo"))

        Legami = AzioneTableAdapter.Azioni_della_Periferica(Periferiche_row.ID_Periferiche)

        ' The command panel and its connector lines are hidden so that only the editor stays on
        ' screen.
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False

        ' All ten slots are reset first, so rows left over from a previously shown peripheral do
        ' not remain.
        For i As Integer = 0 To 9
            Testi_nodo(i).Text = ""
            Testi_perif(i).Text = ""
            Testi_dato_H(i).Text = ""
            Testi_dato_L(i).Text = ""
            azioni_ID_temp(i) = 0
        Next

        If Legami.Rows.Count > 0 Then
            ' Row i of the query fills text box slot i. Only ten slots exist, so an eleventh
            ' action row would index past the arrays and raise an error that is handled at Errore.
            For i As Integer = 0 To Legami.Rows.Count - 1
                azioni_ID_temp(i) = CInt(Legami.Rows(i).Item("ID_Azione"))
                Testi_nodo(i).Text = NodoTableAdapter.Estrai_Descrizione(Legami.Rows(i).Item("Nodo"))
                ' Values 251 and 252, and anything below 192, are looked up as real peripherals on
                ' the action's node. Every other value is shown as a type: 200 becomes "T/T - "
                ' followed by the name returned for type 8.
                If Legami.Rows(i).Item("Periferica") = 251 Or Legami.Rows(i).Item("Periferica") = 252 Or Legami.Rows(i).Item("Periferica") < 192 Then
                    Testi_perif(i).Text = PerifericheTableAdapter.EstraiDescrizionePeriferica(Legami.Rows(i).Item("Periferica"), Legami.Rows(i).Item("Nodo"))
                Else
                    Testi_perif(i).Text = "T/T - " & converti_tipo_periferica_stringa(Val(Legami.Rows(i).Item("Periferica")) - 192)
                End If
                ' A missing Dato_H or Dato_L leaves the text box empty from the reset above,
                ' rather than raising a DBNull conversion error.
                If Not IsDBNull(Legami.Rows(i).Item("Dato_H")) Then
                    Testi_dato_H(i).Text = Legami.Rows(i).Item("Dato_H")
                End If
                If Not IsDBNull(Legami.Rows(i).Item("Dato_L")) Then
                    Testi_dato_L(i).Text = Legami.Rows(i).Item("Dato_L")
                End If
                ' After the loop, azione_max equals the number of action rows. For example, three
                ' rows give 3.
                azione_max = i + 1
            Next
        Else
            azione_max = 0
        End If

        Posiziona_edit_azione(0)
        GroupBox_Inserisci_Azioni.Location = New Point(GLx, GLy)
        GroupBox_Inserisci_Azioni.Visible = True

Errore2:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Errore2
    End Sub


    ''' <summary>
    ''' Reacts to a click on a peripheral at form coordinates (x, y). It checks conditions in order,
    ''' and the first matching case ends the method. For alarm nodes it shows a message. If the
    ''' action editor is open and actions are allowed, it reloads the editor. If the two peripheral
    ''' panels are open and the peripheral can be queried, it runs a connection test. Otherwise it
    ''' opens the command panel, enables its buttons and draws lines from the click point to the
    ''' panel.
    ''' </summary>
    Public Sub Grafica_pan_menu(x As Integer, y As Integer)
        On Error GoTo Errore
        Dim uscita_start As Integer
        Dim uscita_stop As Integer
        Dim dim_loop_linea As Integer
        Dim dim_loop_x As Integer
        Dim dim_loop_y As Integer
        Dim dim_linea_ver As Integer
        Dim strsrc As String
        Dim cod_type As String


        ' For the four alarm node types, all panels are closed and only the type and description
        ' are reported; no menu is drawn.
        If Periferiche_row.Tipo = "AL1NODO" Or Periferiche_row.Tipo = "AL2NODO" Or Periferiche_row.Tipo = "AL3NODO" Or Periferiche_row.Tipo = "AL4NODO" Then
            Panel_Periferiche1.Visible = False
            Panel_Periferiche7.Visible = False
            GroupBox_Inserisci_Azioni.Visible = False
            Panel_Allarmi.Visible = False

            MessaggioComunicazione(Periferiche_row.Tipo & " - " & Periferiche_row.Descrizione, False, True, 3000)

            Exit Sub
        End If

        Picture_connect.Visible = False
        Label_tipo.Text = Periferiche_row.Tipo

        ' Pads the peripheral number to three digits. For 7, strsrc is "0007" and Mid from
        ' position 2 gives "007". For 45, "00045" from position 3 gives "045". For four or more
        ' digits, only the last three digits remain.
        strsrc = "000" & Format(Periferiche_row.Numero)
        Label_periferica_menu.Text = Mid(strsrc, Len(Format(Periferiche_row.Numero)) + 1, 3)
        Label_periferica_azioni.Text = Mid(strsrc, Len(Format(Periferiche_row.Numero)) + 1, 3)
        Label_periferica_test.Text = Mid(strsrc, Len(Format(Periferiche_row.Numero)) + 1, 3)


        ' While the action editor is open, clicking another peripheral whose type allows actions
        ' reloads the editor for it instead of opening the menu.
        If GroupBox_Inserisci_Azioni.Visible = True And Azione_consentita_tipo_periferica(Periferiche_row.Tipo) = True Then
            Modulo_Azioni()
            Exit Sub
        End If

        Dim test_periferica As Boolean = Consenti_Interogazzione_Periferica(Periferiche_row.Tipo)

        ' With both peripheral panels open, a test is run according to Tasto_conn. Any other
        ' Tasto_conn value simply returns, and SIC-ELMO-C is excluded from this path.
        If (Panel_Periferiche1.Visible = True And Panel_Periferiche7.Visible = True) And test_periferica = True And Periferiche_row.Tipo <> "SIC-ELMO-C" Then
            If Tasto_conn = "Test-Master" Then
                Verifica_Connessione("Master", "Test")
            End If
            If Tasto_conn = "Test-Nodo" Then
                Verifica_Connessione("Nodo", "Test")
            End If
            Exit Sub
        End If
        Panel_Periferiche1.Visible = False
        Panel_Periferiche7.Visible = False
        GroupBox_Inserisci_Azioni.Visible = False
        Panel_Allarmi.Visible = False

        Panel_comandi.Visible = True
        LineaOR.Visible = True
        LineaVER.Visible = True
        Button_com.Visible = False
        seriale_setup.Visible = False

        Button_Azioni.Enabled = Azione_consentita_tipo_periferica(Periferiche_row.Tipo)
        ' The two REL node types can never be deleted from this menu; all other types can be
        ' deleted when they can be queried.
        If Periferiche_row.Tipo = "REL1NODO" Or Periferiche_row.Tipo = "REL2NODO" Then
            Button_Elimina.Enabled = False
        Else
            Button_Elimina.Enabled = test_periferica
        End If


        ' In off-line mode, the master and node test buttons replace the direct test button.
        ' On-line, only the direct test is offered, and only for queryable types.
        If stati_off_line = True And test_periferica = True Then
            Button_test_master.Enabled = True
            Button_test_nodo.Enabled = True
            Button_test.Enabled = False
        Else
            Button_test_master.Enabled = False
            Button_test_nodo.Enabled = False
            Button_test.Enabled = test_periferica
        End If


        ' The click position picks one of four quadrants. y from 28 to 348 counts as top, x up to
        ' 676.5 counts as left, and everything else counts as bottom or right. For example, (500,
        ' 400) gives "BassoSX".
        If (y > 27 And y <= 348) Then
            cod_type = "Alto"
        Else
            cod_type = "Basso"
        End If
        If (x > 1 And x <= 676.5) Then
            cod_type = cod_type & "SX"
        Else
            cod_type = cod_type & "DX"
        End If

        Select Case cod_type


            ' Top-left case: the horizontal line runs rightwards from the icon, and the vertical
            ' line drops down from its end to the panel. For x=100 and y=50, LineaOR sits at
            ' (135,65) and is 100x5, LineaVER sits at (235,65) and is 5x60, and the panel sits at
            ' (176,125).
            Case "AltoSX"
                dim_loop_x = x + 30 + 5
                dim_loop_y = y + 15
                dim_loop_linea = 100
                dim_linea_ver = 60
                uscita_start = x + 30 + 5 + dim_loop_linea
                uscita_stop = y + 15
                Panel_comandi.Location = New Point(x + dim_loop_linea - 24, dim_loop_y + dim_linea_ver)
                LineaOR.Location = New Point(dim_loop_x, dim_loop_y)
                ' The Point's X and Y become the control's width and height.
                LineaOR.Size = (New Point(dim_loop_linea, 5))
                LineaVER.Location = New Point(uscita_start, uscita_stop)
                LineaVER.Size = (New Point(5, dim_linea_ver))


            ' Top-right case: the horizontal line ends 5 pixels left of x, and the panel is placed
            ' further left so that it stays inside the form.
            Case "AltoDX"
                dim_loop_linea = 100
                dim_linea_ver = 60
                dim_loop_x = x - 5 - dim_loop_linea
                dim_loop_y = y + 15
                uscita_start = x - 5 - dim_loop_linea
                uscita_stop = y + 15

                Panel_comandi.Location = New Point(x - dim_loop_linea - 64, dim_loop_y + dim_linea_ver)
                LineaOR.Location = New Point(dim_loop_x, dim_loop_y)
                LineaOR.Size = (New Point(dim_loop_linea, 5))
                LineaVER.Location = New Point(uscita_start, uscita_stop)
                LineaVER.Size = (New Point(5, dim_linea_ver))

            ' Bottom-left case: the vertical line starts 40 pixels above the click, and the panel
            ' is raised by 285 pixels so that it opens upward. The horizontal line is 90 pixels
            ' longer, and the vertical line is shifted 90 pixels right to meet its end.
            Case "BassoSX"
                dim_loop_linea = 100
                dim_linea_ver = 60
                dim_loop_x = x + 30 + 5
                dim_loop_y = y + 15
                uscita_start = x + 30 + 5 + dim_loop_linea
                uscita_stop = y - 40

                Panel_comandi.Location = New Point(x + dim_loop_linea - 24, dim_loop_y + dim_linea_ver - 285)
                LineaOR.Location = New Point(dim_loop_x, dim_loop_y)
                LineaOR.Size = (New Point(dim_loop_linea + 90, 5))
                LineaVER.Location = New Point(uscita_start + 90, uscita_stop)
                LineaVER.Size = (New Point(5, dim_linea_ver))

            ' Bottom-right case: the horizontal line is only 50 pixels long, and the panel is
            ' moved 155 pixels left of the line's start and raised like the other bottom case.
            Case "BassoDX"
                dim_loop_linea = 50
                dim_linea_ver = 60
                dim_loop_x = x - 5 - dim_loop_linea
                dim_loop_y = y + 15
                uscita_start = x - 5 - dim_loop_linea
                uscita_stop = y - 40

                Panel_comandi.Location = New Point(x - dim_loop_linea - 155, dim_loop_y + dim_linea_ver - 285)
                LineaOR.Location = New Point(dim_loop_x, dim_loop_y)
                LineaOR.Size = (New Point(dim_loop_linea, 5))
                LineaVER.Location = New Point(uscita_start, uscita_stop)
                LineaVER.Size = (New Point(5, dim_linea_ver))

        End Select



Errore2:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Errore2

    End Sub
    ''' <summary>
    ''' Deletes every peripheral on the selected node that shares the current peripheral's Attuatore
    ''' value, after a Yes/No confirmation. It removes their icons and labels from the form, deletes
    ''' the rows from the database, and reloads the data. It then lays the node's remaining
    ''' peripherals out again in a grid and saves their new positions.
    ''' </summary>
    Private Sub Elimina_Periferiche()
        ' NOTA BENE: con la versione 3.0 è possibile eliminare solo le periferiche radio 

        On Error GoTo Errore

        Dim Control_del As Control
        Dim Controllo_Etichetta As Label
        Dim Controllo_Et_Num As Label
        Dim Modello As String
        Dim tipo_icona As Integer
        Dim Periferiche_da_modificare As DataTable
        Dim binding_period As New BindingSource
        Dim Riga_sel As Integer
        Dim conta_elementi As Integer = 0
        Dim dim_pulsante_x As Integer = 98
        Dim dim_pulsante_y As Integer = 60
        Dim nuovox As Integer
        Dim marg_sinistra As Integer = 40
        Dim X As Integer
        Dim nuovoy As Integer = 40
        Dim Periferiche_legate_a_gruppo As DataTable


        ID_NODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
        ' The group is fetched before the question is asked, so the same list drives both the icon
        ' removal and the deletion.
        Periferiche_legate_a_gruppo = PerifericheTableAdapter.Periferica_Gruppo_delete(ID_NODO, Periferiche_row.Item("Attuatore"))

        Modello = "Procedura Eliminazione Periferica n° " & Format(Periferiche_row.Numero) & vbCr
        Modello = Modello & "Tutte le sotto periferiche " & vbCr
        Modello = Modello & "Tutte le azioni associate" & vbCr
        Modello = Modello & "saranno cancellate !! Vuoi procedere?"

        tipo_icona = 32 + 256 + 4 'MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo

        ' Only Yes goes on. No shows a cancellation notice, and any other result returns silently.
        Select Case MsgBox(Modello, tipo_icona, "Decidi")

            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True, 2000)

                Exit Sub
            Case vbYes

            Case Else
                Exit Sub
        End Select

        ' Deletion happens only when the group has rows and Attuatore is not null. In any other
        ' case, the method still falls through to the success message and screen reset without
        ' deleting anything.
        If Periferiche_legate_a_gruppo.Rows.Count > 0 Then
            If Not IsDBNull(Periferiche_row.Item("Attuatore")) Then

                For i As Integer = 0 To Periferiche_legate_a_gruppo.Rows.Count - 1
                    ' Looking up a control by a name that is not present returns Nothing, so a
                    ' peripheral without an icon on this form is skipped.
                    Control_del = Me.Controls("Icona" & Format(Periferiche_legate_a_gruppo.Rows(i).Item("ID_Periferiche")))
                    If Not IsNothing(Control_del) Then
                        RemoveHandler Control_del.MouseMove, AddressOf Nuovo_MouseMove
                        RemoveHandler Control_del.MouseUp, AddressOf Nuovo_MouseUp
                        RemoveHandler Control_del.MouseDown, AddressOf Nuovo_MouseDown
                        RemoveHandler Control_del.MouseMove, AddressOf Nuovo_MouseMove
                        Me.Controls.Remove(Control_del)
                        ' The ID suffix is cut from the icon's name so that the matching labels
                        ' can be removed. For example, "Icona42" gives "42", which removes
                        ' "Etichetta42" and "Et_Num42".
                        Me.Controls.RemoveByKey("Etichetta" & Mid(Control_del.Name, Len("Icona") + 1, Len(Control_del.Name) - Len("Icona")))
                        Me.Controls.RemoveByKey("Et_Num" & Mid(Control_del.Name, Len("Icona") + 1, Len(Control_del.Name) - Len("Icona")))
                    End If

                Next

                PerifericheTableAdapter.Elimina_Periferiche_Attuatore(ID_NODO, Periferiche_row.Item("Attuatore"))

                ' The Periferiche table in the dataset is reloaded after the direct delete so that
                ' the following Update does not work on rows that no longer exist.
                PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)
                Me.Validate()
                PerifericheTableAdapter.Update(Me.DatiDataSet.Periferiche)
                PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)

                Periferiche_da_modificare = PerifericheTableAdapter.PeriferichesulBusNodo(ID_NODO)

                binding_period.DataSource = PerifericheTableAdapter.GetData()
                If Periferiche_da_modificare.Rows.Count > 0 Then
                    For i As Integer = 0 To Periferiche_da_modificare.Rows.Count - 1


                        ' The position is found in a freshly fetched table but used as a row index
                        ' into DatiDataSet.Periferiche, so both tables must list the rows in the
                        ' same order.
                        Riga_sel = binding_period.Find("ID_Periferiche", Periferiche_da_modificare.Rows(i).Item("ID_Periferiche"))

                        If Riga_sel > -1 Then
                            ' The grid holds 14 icons per row, 98 pixels apart, starting at x=30.
                            ' Rows are 60 pixels apart, starting at y=40. For example, the 3rd
                            ' icon goes to (226,40), and the 15th icon wraps to (30,100).
                            If conta_elementi = 14 Then
                                conta_elementi = 0
                                nuovox = 30
                                nuovoy = nuovoy + dim_pulsante_y
                            Else
                                nuovox = 30
                            End If
                            X = nuovox + (conta_elementi * dim_pulsante_x)
                            conta_elementi = conta_elementi + 1
                            Me.DatiDataSet.Periferiche.Rows(Riga_sel).Item("Posizione_X") = X
                            Me.DatiDataSet.Periferiche.Rows(Riga_sel).Item("Posizione_y") = nuovoy

                            Control_del = Me.Controls("Icona" & Format(Periferiche_da_modificare.Rows(i).Item("ID_Periferiche")))
                            If Not IsNothing(Control_del) Then
                                Control_del.Location = New Point(X, nuovoy)
                            End If

                            Controllo_Etichetta = Me.Controls("Etichetta" & Format(Periferiche_da_modificare.Rows(i).Item("ID_Periferiche")))
                            If Not IsNothing(Controllo_Etichetta) Then
                                ' The name label is centred under the icon using half its width,
                                ' truncated by Int, plus a 12 pixel offset. The number label sits
                                ' 58 pixels left of the icon and 10 pixels above it.
                                Controllo_Etichetta.Location = New Point(X - Int((Controllo_Etichetta.Width / 2)) + 12, nuovoy + 25)
                            End If

                            Controllo_Et_Num = Me.Controls("Et_Num" & Format(Periferiche_da_modificare.Rows(i).Item("ID_Periferiche")))
                            If Not IsNothing(Controllo_Et_Num) Then
                                Controllo_Et_Num.Location = New Point(X - 58, nuovoy - 10)
                            End If

                        End If
                    Next


                    MessaggioComunicazione("Salvataggio Dati !", False, True, 2000)
                    Me.Validate()

                    ' EndEdit commits any pending edit in the binding source before Update writes
                    ' the new positions to the database.
                    Periferiche_BindingSource.EndEdit()

                    PerifericheTableAdapter.Update(Me.DatiDataSet.Periferiche)
                    PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)

                    ' The command list is rebound to the node's peripherals after the save, so it
                    ' shows only what is left and cannot be edited.
                    Posizione.DataSource = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO)
                    Lista_Comandi.DataSource = Posizione
                    Lista_Comandi.ReadOnly = True
                End If
            End If
        End If
        MessaggioComunicazione("Procedura Eliminazione OK !!!", False, True, 2000)
        Pulisci_schermo("Load")

Errore2:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Errore2

    End Sub
    ''' <summary>
    ''' Flags the selected node as modified. It sets the shared Aggior_Nodi and modifica_database
    ''' markers, shows the write button on Form_MappeNodi, and swaps that node's picture for the
    ''' query icon.
    ''' </summary>
    Private Sub Verifica_aggi_NODO()
        On Error GoTo Errore

        Aggior_Nodi = "MODIFICA-NODO"
        modifica_database = True

        Form_MappeNodi.Button_Scrivi_generale.Visible = True
        ' If no control named "Pictur_nodo" plus the node number exists, the lookup returns
        ' Nothing, and setting its image raises an error that is handled at Errore.
        Form_MappeNodi.Controls("Pictur_nodo" & Format(Nodo_selezionato)).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/interroga.png")

Errore2:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Errore2

    End Sub


End Class
