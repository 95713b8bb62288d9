' Drives the scenario form's action and label panels. Modulo_Azioni fills the header controls and
' the ten-row action summary for the scenario at Contatore_scenario. Modulo_Azioni_Modifica then
' loads the action at azione_sel into the edit combos, and both methods read that scenario's
' actions through GetDataRiepilogo. While they set controls in code, both detach the
' SelectedIndexChanged and TextChanged handlers and reattach them afterwards. Node 253 stands for
' all nodes, and peripheral numbers from 192 up, other than 251 and 252, are read as a type offset
' by 192. The other methods show or hide the forty label rows, centre the action-insert panel, and
' close the form after updating Form_MappeNodi.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.IO, System.IO.Ports
Imports System.Object
Imports System.Convert
Imports System.ComponentModel


Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows or hides the forty label rows, each made of nine controls named with suffixes 1 to 40.
    ''' Controls are found by name in Me.Controls, so they must be direct children of the form. A
    ''' missing control yields Nothing, and setting its Visible raises an error that shows the
    ''' message box, with the earlier controls already changed.
    ''' </summary>
    Public Sub Aggiorna_scenario_etichette(ByVal Visibile As Boolean)
        On Error GoTo Err_

        Dim Label_Etichetta_temp_S As New List(Of Label)
        Dim Label_data_Etichetta_temp_S As New List(Of Label)
        Dim Button_S As New List(Of Button)
        Dim Button_tipo_S As New List(Of Button)
        Dim Button_lista_S As New List(Of Button)
        Dim Button_time_S As New List(Of Button)
        Dim Button_web_S As New List(Of Button)
        Dim Buttton_password_S As New List(Of Button)
        Dim Button_badge_S As New List(Of Button)

        ' Each list gets its control at index w-1, so index 0 holds the controls with suffix 1.
        ' Format(w, "") gives the plain number, e.g. "Button_web7".
        For w = 1 To 40
            Label_Etichetta_temp_S.Add(CType(Me.Controls.Item("Label_Etichetta" & Format(w, "")), Label))
            Label_data_Etichetta_temp_S.Add(CType(Me.Controls.Item("Label_data_Etichetta" & Format(w, "")), Label))
            Button_S.Add(CType(Me.Controls.Item("Button" & Format(w, "")), Button))
            Button_tipo_S.Add(CType(Me.Controls.Item("Button_tipo" & Format(w, "")), Button))
            Button_lista_S.Add(CType(Me.Controls.Item("Button_lista" & Format(w, "")), Button))
            Button_time_S.Add(CType(Me.Controls.Item("Button_time" & Format(w, "")), Button))
            Button_web_S.Add(CType(Me.Controls.Item("Button_web" & Format(w, "")), Button))
            Buttton_password_S.Add(CType(Me.Controls.Item("Button_password" & Format(w, "")), Button))
            Button_badge_S.Add(CType(Me.Controls.Item("Button_badge" & Format(w, "")), Button))
        Next
        For ciclo_loc = 0 To 39
            Button_S(ciclo_loc).Visible = Visibile
            Button_tipo_S(ciclo_loc).Visible = Visibile
            Button_lista_S(ciclo_loc).Visible = Visibile
            Button_time_S(ciclo_loc).Visible = Visibile
            Button_web_S(ciclo_loc).Visible = Visibile
            Buttton_password_S(ciclo_loc).Visible = Visibile
            Button_badge_S(ciclo_loc).Visible = Visibile
            Label_data_Etichetta_temp_S(ciclo_loc).Visible = Visibile
            Label_Etichetta_temp_S(ciclo_loc).Visible = Visibile

        Next
Uscita:
        Exit Sub
Err_:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Passes the node state back to Form_MappeNodi before closing. When offline, it shows "---"
    ''' with the disconnected icon and clears the first two Serial_temp entries; otherwise it copies
    ''' the node ID and shows the connected icon. If an image file is missing, the error shows a
    ''' message and the form stays open, because Close comes after the image loads.
    ''' </summary>
    Private Sub Esci_Click(sender As Object, e As EventArgs) Handles Esci.Click
        On Error GoTo Credenziali_err
        ' Export is only ever enabled here, never disabled, so an earlier enable stays in place.
        If modifica_database Then
            Form_MappeNodi.Button_Esporta_file.Enabled = True
        End If
        If stati_off_line Then
            Form_MappeNodi.Label_ID_nodo.Text = "---"
            Form_MappeNodi.Immagine_nodo.Image = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")
            Serial_temp(0) = ""
            Serial_temp(1) = ""
        Else
            Form_MappeNodi.Label_ID_nodo.Text = Label_ID_nodo.Text
            Form_MappeNodi.Immagine_nodo.Image = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/connessione.gif")
        End If
        Me.Close()
        Me.Dispose()
Uscita:
        Exit Sub
Credenziali_err:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub
    ''' <summary>
    ''' Each hover event loads a fresh image from the Resources folder under the current directory,
    ''' EsciR on enter and EsciN on leave.
    ''' </summary>
    Private Sub Esci_MouseEnter(sender As Object, e As EventArgs) Handles Esci.MouseEnter
        Me.Esci.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/EsciR.png")
    End Sub

    Private Sub Esci_MouseLeave(sender As Object, e As EventArgs) Handles Esci.MouseLeave
        Me.Esci.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/EsciN.png")
    End Sub

    ''' <summary>
    ''' Loads the action at index azione_sel of the current scenario into Nodo_edit1,
    ''' Periferica_Edit1, Dato_H_Edit1 and Dato_L_Edit1, then puts the save/delete button in save
    ''' mode with azione_edit set to "Modifica". Combo positions come from Find on binding sources,
    ''' so Nodo_edit1 must list its nodes in the same order as Nodi_temp.
    ''' </summary>
    Private Sub Modulo_Azioni_Modifica()
        On Error GoTo err_
        Dim Elenco_Periferiche_loc As New DatiDataSet.PerifericheDataTable
        Dim Elenco_Periferiche As New DatiDataSet.PerifericheDataTable
        Dim bind_table As New BindingSource
        Dim dati2 As New BindingSource
        Dim riga As DataRow
        Dim Button_AZ() As Button
        Dim TextBox_nodo() As TextBox
        Dim TextBox_periferica() As TextBox
        Dim TextBox_dato_H() As TextBox
        Dim TextBox_dato_L() As TextBox
        Dim Riepilogo As DataTable
        Dim Nodi_temp As New DataTable
        Dim ciclo_loc As Int32

        Button_AZ = New Button() {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        TextBox_nodo = New TextBox() {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        TextBox_periferica = New TextBox() {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        TextBox_dato_H = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        TextBox_dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}

        ' Only the button at azione_sel turns red and enabled. The four edit combos are enabled
        ' only when azione_sel is between 0 and 9, and this method never disables them.
        For ciclo_loc = 0 To 9
            If azione_sel = ciclo_loc Then
                Button_AZ(ciclo_loc).BackColor = Color.Red
                Button_AZ(ciclo_loc).Enabled = True
                Nodo_edit1.Enabled = True
                Periferica_Edit1.Enabled = True
                Dato_H_Edit1.Enabled = True
                Dato_L_Edit1.Enabled = True
            Else
                Button_AZ(ciclo_loc).BackColor = Color.Gray
                Button_AZ(ciclo_loc).Enabled = False
            End If
        Next

        Riepilogo = Elenco_ScenariTableAdapter.GetDataRiepilogo(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("ID_Scenari"))

        Nodi_temp = NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede)
        riga = Nodi_temp.NewRow
        riga("Numero") = 253
        riga("Descrizione") = "T/T-NODI"
        ' The pseudo-node 253, labelled T/T-NODI, is appended after the real nodes. Its position
        ' is the row count from a second identical query, so with 5 nodes it lands at index 5.
        Nodi_temp.Rows.InsertAt(riga, (NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede).Rows.Count))
        bind_table.DataSource = Nodi_temp

        ' These are detached so that setting SelectedIndex below does not run the change handlers;
        ' they are reattached at Riattacca.
        RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged

        ' With no actions, no selection is made and Elenco_Periferiche_loc stays an empty table
        ' when passed to Prepara_Rotolo_Dato_L.
        If Riepilogo.Rows.Count > 0 Then
            azioni_ID_temp(azione_sel) = Riepilogo.Rows.Item(azione_sel).Item("ID_Elenco_Scenari")

            If bind_table.Find("Numero", Riepilogo.Rows.Item(azione_sel).Item("Nodo")) = -1 Then GoTo Riattacca
            Nodo_edit1.SelectedIndex = bind_table.Find("Numero", Riepilogo.Rows.Item(azione_sel).Item("Nodo"))
            ' Node 253 uses the grouped list over all peripheral types. A real node uses its
            ' present peripherals and its own grouped list, both keyed by Col4 of the selected
            ' node item.
            If Riepilogo.Rows.Item(azione_sel).Item("Nodo") = 253 Then
                Elenco_Periferiche = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo_Tutti()
            Else
                Elenco_Periferiche_loc = PerifericheTableAdapter.Periferiche_Presenti_Nodo(Nodo_edit1.SelectedItem.Col4)
                Elenco_Periferiche = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo(Nodo_edit1.SelectedItem.Col4)
            End If
            Call Prepara_Rotolo_Periferiche(Nodo_edit1, Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, Elenco_Periferiche_loc, Elenco_Periferiche, dati2)
            ' Numbers 251, 252 and anything below 192 are looked up as they are. Other numbers are
            ' type entries keyed "T-" plus the number minus 192, so 195 becomes "T-3".
            If Riepilogo.Rows.Item(azione_sel).Item("Periferica") = 251 Or Riepilogo.Rows.Item(azione_sel).Item("Periferica") = 252 Or Riepilogo.Rows.Item(azione_sel).Item("Periferica") < 192 Then
                If dati2.Find("Numero", Riepilogo.Rows.Item(azione_sel).Item("Periferica")) = -1 Then GoTo Riattacca
                Periferica_Edit1.SelectedIndex = dati2.Find("Numero", Riepilogo.Rows.Item(azione_sel).Item("Periferica"))
            Else
                Dim numero_periferica As Int32

                numero_periferica = Val(Riepilogo.Rows.Item(azione_sel).Item("Periferica") - 192)
                If dati2.Find("Numero", "T-" & Format(numero_periferica, "")) = -1 Then GoTo Riattacca
                Periferica_Edit1.SelectedIndex = dati2.Find("Numero", "T-" & Format(numero_periferica, ""))
            End If

        End If
        ' These run even when the scenario has no actions. They come after
        ' Prepara_Rotolo_Periferiche has filled dati2 for the selected node.
        Call Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)
        Call Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, Elenco_Periferiche_loc)
        azione_edit = "Modifica"
        Sal_Elim_Azione.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/Save.bmp")
        ' An action whose node or peripheral is not in the lists comes here too, so the handlers
        ' are attached again.
Riattacca:
        AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged


Uscita:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub
    ''' <summary>
    ''' Loads the scenario at Contatore_scenario into the header controls and the ten summary rows.
    ''' For a scenario that is in use, it then calls Posiziona_edit_azione(0). Handlers are detached
    ''' while controls are set, so loading does not count as a user edit.
    ''' </summary>
    Public Sub Modulo_Azioni()
        On Error GoTo err_
        Dim Button_AZ() As Button
        Dim TextBox_nodo() As TextBox
        Dim TextBox_periferica() As TextBox
        Dim TextBox_dato_H() As TextBox
        Dim TextBox_dato_L() As TextBox
        Dim Riepilogo As DataTable

        Button_AZ = New Button() {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        TextBox_nodo = New TextBox() {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        TextBox_periferica = New TextBox() {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        TextBox_dato_H = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        TextBox_dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}

        Riepilogo = Elenco_ScenariTableAdapter.GetDataRiepilogo(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("ID_Scenari"))
        RemoveHandler ComboBox_tipo_scenario.SelectedIndexChanged, AddressOf ComboBox_tipo_scenario_SelectedIndexChanged
        RemoveHandler Etichetta_Scenario.TextChanged, AddressOf Etichetta_Scenario_TextChanged
        RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        TextBox_sede.Text = ""
        Scegli_sedi.Text = ""
        Scegli_sedi.Items.Clear()
        ' Scegli_sedi is refilled with the enabled sites, using the columns Sede, Com and Id_Sede,
        ' and is left with no selection. The current site name goes into TextBox_sede instead, or
        ' "Nessuna Sede" when the scenario has none.
        Scegli_sedi.LoadingType = CType(1, MTGCComboBox.CaricamentoCombo)
        Scegli_sedi.SourceDataString = New String() {"Sede", "Com", "Id_Sede"}

        Scegli_sedi.SourceDataTable = SediTableAdapter.Sedi_AbilitateGetDataBy
        Scegli_sedi.ValueMember = "Sede"
        Scegli_sedi.SelectedIndex = -1
        If Not IsDBNull(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Sede")) Then
            TextBox_sede.Text = SediTableAdapter.RestituisceSededa_ID_Sede(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Sede"))
        Else
            TextBox_sede.Text = "Nessuna Sede"
        End If

        ' The site handler is reattached here, once the combo is fully set up and deselected,
        ' ahead of the other two handlers.
        AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        Etichetta_Scenario.Text = ""
        Etichetta_Numero_scenario.Text = ""
        If Not IsDBNull(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Numero")) Then
            Etichetta_Numero_scenario.Text = CStr(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Numero"))
        End If
        If Not IsDBNull(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Descrizione")) Then
            Etichetta_Scenario.Text = CStr(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Descrizione"))
        End If

        ' Each type maps to a combo index from 0 to 5 and an icon. A value outside these six
        ' leaves both the combo and the icon as they were.
        Select Case Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Tipo")
            Case "Non in Uso"
                ComboBox_tipo_scenario.SelectedIndex = 0
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
            Case "Automazione"
                ComboBox_tipo_scenario.SelectedIndex = 1
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
            Case "Clima"
                ComboBox_tipo_scenario.SelectedIndex = 2
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
            Case "Luce"
                ComboBox_tipo_scenario.SelectedIndex = 3
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
            Case "Sicurezza"
                ComboBox_tipo_scenario.SelectedIndex = 4
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")
            Case "Tecnologico"
                ComboBox_tipo_scenario.SelectedIndex = 5
                Imag_tipo_scen.BackgroundImage = Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
        End Select

        AddHandler Etichetta_Scenario.TextChanged, AddressOf Etichetta_Scenario_TextChanged
        AddHandler ComboBox_tipo_scenario.SelectedIndexChanged, AddressOf ComboBox_tipo_scenario_SelectedIndexChanged

        If Not IsDBNull(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Orario")) Then
            ' The time shows as 24-hour hours and minutes, e.g. 08:30; a null time shows "--:--".
            Orario.Text = Format(Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Orario"), "HH':'mm")
        Else
            Orario.Text = "--:--"
        End If
        Set1.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set1")   ' solo per indicare quali set sono attivi non li modifichiamo
        Set2.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set2")
        Set3.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set3")
        Set4.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set4")
        Set5.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set5")
        Set6.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set6")
        Set7.Checked = Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Set7")

        ' All ten rows and stored action IDs are cleared first, so a scenario with fewer actions
        ' leaves the remaining rows blank.
        For ciclo_loc = 0 To 9
            TextBox_nodo(ciclo_loc).Text = ""
            TextBox_periferica(ciclo_loc).Text = ""
            TextBox_dato_H(ciclo_loc).Text = ""
            TextBox_dato_L(ciclo_loc).Text = ""
            azioni_ID_temp(ciclo_loc) = Nothing
            Button_AZ(ciclo_loc).BackColor = Color.Gray
            Button_AZ(ciclo_loc).Enabled = False
        Next

        ' An unused scenario shows no actions, leaves azione_max unchanged and skips
        ' Posiziona_edit_azione.
        If Me.DatiDataSet.Scenari.Rows.Item(Contatore_scenario).Item("Tipo") <> "Non in Uso" Then
            If Riepilogo.Rows.Count > 0 Then
                ' Summary rows map one to one onto the ten row controls. An eleventh row indexes
                ' past the arrays, and the error goes to the message box before
                ' Posiziona_edit_azione runs.
                For ciclo_loc = 0 To Riepilogo.Rows.Count - 1
                    azioni_ID_temp(ciclo_loc) = Riepilogo.Rows.Item(ciclo_loc).Item("ID_Elenco_Scenari")
                    ' Node 253 means every node, so its peripheral is always shown as a type. For
                    ' example, 196 gives type 4, which converti_tipo_periferica_stringa turns into
                    ' text.
                    If Riepilogo.Rows.Item(ciclo_loc).Item("Nodo") = 253 Then
                        TextBox_nodo(ciclo_loc).Text = "T/T-NODI"
                        TextBox_periferica(ciclo_loc).Text = "T/T - " & converti_tipo_periferica_stringa(CInt(Val(Riepilogo.Rows.Item(ciclo_loc).Item("Periferica")) - 192))
                    Else
                        TextBox_nodo(ciclo_loc).Text = NodoTableAdapter.Estrai_Descrizione(Riepilogo.Rows.Item(ciclo_loc).Item("Nodo"))
                        If Riepilogo.Rows.Item(ciclo_loc).Item("Periferica") = 251 Or Riepilogo.Rows.Item(ciclo_loc).Item("Periferica") = 252 Or Riepilogo.Rows.Item(ciclo_loc).Item("Periferica") < 192 Then
                            TextBox_periferica(ciclo_loc).Text = PerifericheTableAdapter.EstraiDescrizionePeriferica(Riepilogo.Rows.Item(ciclo_loc).Item("Periferica"), Riepilogo.Rows.Item(ciclo_loc).Item("Nodo"))
                        Else
                            TextBox_periferica(ciclo_loc).Text = "T/T - " & converti_tipo_periferica_stringa(CInt(Val(Riepilogo.Rows.Item(ciclo_loc).Item("Periferica")) - 192))
                        End If
                    End If
                    If Not IsDBNull(Riepilogo.Rows.Item(ciclo_loc).Item("Dato_H")) Then TextBox_dato_H(ciclo_loc).Text = Riepilogo.Rows.Item(ciclo_loc).Item("Dato_H")
                    If Not IsDBNull(Riepilogo.Rows.Item(ciclo_loc).Item("Dato_L")) Then TextBox_dato_L(ciclo_loc).Text = Riepilogo.Rows.Item(ciclo_loc).Item("Dato_L")
                    ' After the loop, azione_max equals the number of actions: 3 rows give 3.
                    azione_max = ciclo_loc + 1
                Next
            Else
                azione_max = 0
            End If
            Posiziona_edit_azione(0)
        End If

Uscita:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub
    ''' <summary>
    ''' Centres GroupBox_Inserisci_Azioni on the form's outer size and shows it. The Double from /
    ''' is rounded half to even when stored in an Int32, so a 1001-wide form with a 600-wide box
    ''' gives 200.5, stored as 200.
    ''' </summary>
    Public Sub Grafica_pan_azioni()
        On Error GoTo err_

        Dim Location_X As Int32
        Dim Location_Y As Int32

        Location_X = (Me.Size.Width - GroupBox_Inserisci_Azioni.Size.Width) / 2
        Location_Y = (Me.Size.Height - GroupBox_Inserisci_Azioni.Size.Height) / 2

        GroupBox_Inserisci_Azioni.Location = New System.Drawing.Point(Location_X, Location_Y)
        GroupBox_Inserisci_Azioni.Visible = True
Uscita:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub
End Class
