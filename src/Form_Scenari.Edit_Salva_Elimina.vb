' Edits one scenario and its up to ten action slots. Each slot has four text boxes (node,
' peripheral, data H, data L) and one slot button, and a single set of four shared combo boxes is
' moved onto the row of the selected slot. Choosing in the node, peripheral and data H combos
' fills the slot's text boxes and rebuilds the combos below it in that order. Saves go through
' typed table adapters, always as Validate, EndEdit, Update, then Fill. Shared form state includes
' azione_sel (slot index 0–9), azione_edit (mode string), Contatore_scenario (row index in the
' Scenari table) and azione_max.
Imports System.Data.OleDb
Imports WelneRen.Modulo
Imports System.IO
Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses save or delete mode for slot tasto, colours the ten slot buttons, and moves the
    ''' shared editors onto that slot's row. azione_sel and azione_edit are always set first, so
    ''' Salva_Elimina_Azione acts on this slot even when the layout part exits early.
    ''' </summary>
    Public Sub Posiziona_edit_azione(ByVal tasto As Integer)
        On Error GoTo Errore
        ' Holds the Y coordinate of each of the ten rows, filled inside the loop below.
        Dim J(9) As Integer
        azione_sel = tasto
        azione_edit = ""
        Dim tasti() As Button = {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        Dim TxtNodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim TxtNodoTS() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim TxtPerif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim TxtDatoH() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        ' A slot counts as empty only when its node, peripheral and data H boxes are all empty;
        ' data L is not checked. An empty slot enters "Salva" mode with only the node combo
        ' enabled, and the node cascade enables the rest.
        If Len(TxtNodo(tasto).Text) = 0 And Len(TxtPerif(tasto).Text) = 0 And Len(TxtDatoH(tasto).Text) = 0 Then
            Modifica_Elim_Azione.Visible = False
            Nodo_edit1.Enabled = True
            azione_edit = "Salva"
            ' Both icons are loaded from Resources under the current working directory. If that
            ' directory changes, the image load fails and the error handler shows the message.
            Sal_Elim_Azione.BackgroundImage = System.Drawing.Image.FromFile(String.Concat(Directory.GetCurrentDirectory(), "/Resources/Save.bmp"))
        Else
            ' A filled slot enters "Elimina" mode: all four combos are locked and the extra
            ' Modifica_Elim_Azione button is shown next to the delete icon.
            Modifica_Elim_Azione.Visible = True
            Nodo_edit1.Enabled = False
            Periferica_Edit1.Enabled = False
            Dato_H_Edit1.Enabled = False
            Dato_L_Edit1.Enabled = False
            azione_edit = "Elimina"
            Sal_Elim_Azione.BackgroundImage = System.Drawing.Image.FromFile(String.Concat(Directory.GetCurrentDirectory(), "/Resources/Delete.png"))
        End If
        ' For integers the second test is implied by the first, so this exits for any slot above
        ' azione_max. In that case the mode is already set, but buttons and editors keep their
        ' previous layout.
        If tasto > azione_max And (tasto - azione_max) >= 1 Then
            Exit Sub
        End If
        ' The selected slot turns red, slots 0..azione_max turn green and enabled, and higher
        ' slots turn gray and disabled. Example: azione_max = 3 and tasto = 1 give 0, 2 and 3
        ' green, 1 red, and 4–9 gray.
        For a = 0 To 9
            If (tasto = a) Then
                tasti(a).BackColor = System.Drawing.Color.Red
                tasti(a).Enabled = True
            Else
                If a <= azione_max Then
                    tasti(a).BackColor = System.Drawing.Color.Green
                    tasti(a).Enabled = True
                Else
                    tasti(a).BackColor = System.Drawing.Color.Gray
                    tasti(a).Enabled = False
                End If
            End If
            ' Rows are 30 px apart from Y = 131: row 0 is at 131 and row 9 at 131 + 270 = 401.
            J(a) = 131 + (a * 30)
        Next
        Nodo_edit1.Location = New Point(191, J(tasto))
        Periferica_Edit1.Location = New Point(418, J(tasto))
        Dato_H_Edit1.Location = New Point(560, J(tasto))
        Dato_L_Edit1.Location = New Point(652, J(tasto))
        ' The two icon buttons sit 4 px above the combos' row, so slot 2 puts them at 191 − 4 =
        ' 187.
        Sal_Elim_Azione.Location = New Point(681, J(tasto) - 4)
        Modifica_Elim_Azione.Location = New Point(713, J(tasto) - 4)
Fine:
        Exit Sub
' Every error shows its description and ends the method. Nothing is rethrown, and any UI changes
' already made stay in place.
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Writes the current scenario row. "SalvaScenari" stores type, description and site.
    ''' "DisattivaSalvaScenari" deletes the scenario's actions and resets the row. Any other value
    ''' only runs the refresh at the end.
    ''' </summary>
    Public Sub Salva_Elimina_Scenario(ByVal Azione As String)
        On Error GoTo Errore
        Select Case Azione
            Case "SalvaScenari"
                ' Without a chosen type nothing is written, but the web refresh and the slot 0
                ' reset below still run.
                If ComboBox_tipo_scenario.SelectedIndex > -1 Then
                    Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Tipo") = ComboBox_tipo_scenario.SelectedItem
                    ' Mid keeps at most the first 16 characters. "Ingresso principale notte"
                    ' becomes "Ingresso princip", and shorter text is kept whole.
                    Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Descrizione") = Mid(Etichetta_Scenario.Text, 1, 16)
                    If Scegli_sedi.SelectedIndex <> -1 Then
                        ' The site ID comes from the selected item's Col3. If no site is picked,
                        ' Master_sede is used, so Sede is never left empty on save.
                        Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Sede") = Scegli_sedi.SelectedItem.Col3
                    Else
                        Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Sede") = Master_sede
                    End If
                    ' Validate and EndEdit push pending bound edits into the DataSet before Update
                    ' writes them. Fill then reloads the table, so later reads by
                    ' Contatore_scenario see the reloaded row.
                    Me.Validate()
                    Me.Scenari_BindingSource.EndEdit()
                    Me.ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
                    Me.ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)
                    Periferica_Edit1.Enabled = False
                    Dato_H_Edit1.Enabled = False
                    Dato_L_Edit1.Enabled = False
                    ' CInt cannot see DBNull here, because Sede was always assigned above before
                    ' the reload.
                    TextBox_sede.Text = SediTableAdapter.RestituisceSededa_ID_Sede(CInt(Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Sede")))
                    Modifica_scen = False
                    modifica_database = True
                    ' Hidden until Etichetta_Scenario_TextChanged shows it again on the next edit.
                    ButtonSalva_scenario.Visible = False
                End If
            Case "DisattivaSalvaScenari"
                ' The action rows of this scenario are removed first through an adapter query
                ' keyed by ID_Scenari. The scenario row itself is kept, marked "Non in Uso", with
                ' every flag set to False and the text fields and site set to DBNull.
                Me.Elenco_ScenariTableAdapter.EliminaTutte_azioni_SingoloScenario(Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("ID_Scenari"))
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Tipo") = "Non in Uso"
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Descrizione") = DBNull.Value
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Orario") = DBNull.Value
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Time") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Web") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Password") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Abilita_Badge") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set1") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set2") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set3") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set4") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set5") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set6") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Set7") = False
                Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("Sede") = DBNull.Value
                Me.Validate()
                Me.Scenari_BindingSource.EndEdit()
                Me.ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
                Me.ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)
                ' The cascade handlers are detached so that setting SelectedIndex to −1 does not
                ' refill the text boxes or rebuild lists. The Dato_L handler stays attached
                ' because it returns at −1 anyway.
                RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
                RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
                RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
                Nodo_edit1.SelectedIndex = -1
                Periferica_Edit1.SelectedIndex = -1
                Periferica_Edit1.Enabled = False
                Dato_H_Edit1.SelectedIndex = -1
                Dato_H_Edit1.Enabled = False
                Dato_L_Edit1.SelectedIndex = -1
                Dato_L_Edit1.Enabled = False
                AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
                AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
                AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
                TextBox_sede.Text = ""
                Modifica_scen = False
                modifica_database = True
        End Select
        ' Runs for every Azione value, including a save skipped for lack of a type, then returns
        ' the editor to slot 0.
        Aggiorna_scenario_Web_RunTime("SINGOLO")
        Posiziona_edit_azione(0)
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Applies azione_edit to the selected slot. "Salva" adds an Elenco_Scenari row, "Modifica"
    ''' updates the slot's row, and "Elimina" deletes it. The result is saved and reloaded only when
    ''' the input is complete or the mode is delete.
    ''' </summary>
    Public Sub Salva_Elimina_Azione()
        On Error GoTo Errore
        Dim newRow As DataRow
        Dim riga As DatiDataSet.Elenco_ScenariRow
        Dim scena As Integer
        ' ID of the current scenario, written as ID_Scenario on added or changed action rows.
        scena = Me.DatiDataSet.Scenari.Rows(Contatore_scenario).Item("ID_Scenari")
        Dim TxtNodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim TxtPerif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim TxtDatoH() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        Dim Corretto As Boolean = True
        Dim esito As String = ""
        ' The node is always required. Each other combo is required only while enabled, so a level
        ' the cascade left disabled may stay empty. Corretto is ignored in delete mode.
        If Nodo_edit1.SelectedIndex < 0 Then Corretto = False
        If Periferica_Edit1.Enabled = True And Periferica_Edit1.SelectedIndex < 0 Then Corretto = False
        If Dato_H_Edit1.Enabled = True And Dato_H_Edit1.SelectedIndex < 0 Then Corretto = False
        If Dato_L_Edit1.Enabled = True And Dato_L_Edit1.SelectedIndex < 0 Then Corretto = False
        Select Case azione_edit
            Case "Salva"
                If Corretto Then
                    newRow = Me.DatiDataSet.Elenco_Scenari.NewRow
                    ' Val reads the leading number of Col1, so "12" gives 12 and text with no
                    ' leading digits gives 0.
                    newRow.Item("Nodo") = Val(Nodo_edit1.SelectedItem.Col1)
                    ' Without a peripheral the column keeps the new row's default.
                    If Periferica_Edit1.SelectedItem Is Nothing Then
                    ElseIf InStr(1, Periferica_Edit1.SelectedItem.Col1, "T-") Then
                        newRow.Item("Periferica") = 192 + converti_tipo_periferica_value(Periferica_Edit1.SelectedItem.Col2)
                    Else
                        newRow.Item("Periferica") = Val(Periferica_Edit1.SelectedItem.Col1)
                    End If
                    ' Data H and data L are taken from the combos' displayed Text, not from
                    ' SelectedItem.
                    newRow.Item("Dato_H") = Dato_H_Edit1.Text
                    newRow.Item("Dato_L") = Dato_L_Edit1.Text
                    newRow.Item("ID_Scenario") = scena
                    Me.DatiDataSet.Elenco_Scenari.Rows.Add(newRow)
                    esito = "Dato Inserito !!"
                End If
            Case "Modifica"
                If Corretto Then
                    ' azioni_ID_temp maps the slot index to the row's ID. If no row matches, Find
                    ' returns Nothing and the next line raises an error, which ends in the
                    ' handler.
                    riga = Me.DatiDataSet.Elenco_Scenari.FindByID_Elenco_Scenari(azioni_ID_temp(azione_sel))
                    riga.Item("Nodo") = Val(Nodo_edit1.SelectedItem.Col1)
                    If Periferica_Edit1.SelectedItem Is Nothing Then
                    ElseIf InStr(1, Periferica_Edit1.SelectedItem.Col1, "T-") Then
                        riga.Item("Periferica") = 192 + converti_tipo_periferica_value(Periferica_Edit1.SelectedItem.Col2)
                    Else
                        riga.Item("Periferica") = Val(Periferica_Edit1.SelectedItem.Col1)
                    End If
                    riga.Item("Dato_H") = Dato_H_Edit1.Text
                    riga.Item("Dato_L") = Dato_L_Edit1.Text
                    riga.Item("ID_Scenario") = scena
                    esito = "Dato Modificato !!"
                End If
            Case "Elimina"
                ' Delete only marks the row. The Update call below removes it from the database,
                ' and it runs because delete skips the Corretto check.
                riga = Me.DatiDataSet.Elenco_Scenari.FindByID_Elenco_Scenari(azioni_ID_temp(azione_sel))
                riga.Delete()
                esito = "Dato Eliminato !!"
        End Select
        ' Writes Elenco_Scenari and reloads it, reports the outcome, then resets the combos with
        ' their cascade handlers detached so the reset does not rewrite slot text.
        If Corretto = True Or azione_edit = "Elimina" Then
            Me.Validate()
            Me.Elenco_Scenari_BindingSource.EndEdit()
            Me.Elenco_ScenariTableAdapter.Update(Me.DatiDataSet.Elenco_Scenari)
            Me.Elenco_ScenariTableAdapter.Fill(Me.DatiDataSet.Elenco_Scenari)
            MessaggioComunicazione(esito, False, True)
            RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
            RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
            RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
            Nodo_edit1.SelectedIndex = -1
            Periferica_Edit1.SelectedIndex = -1
            Periferica_Edit1.Enabled = False
            Dato_H_Edit1.SelectedIndex = -1
            Dato_H_Edit1.Enabled = False
            Dato_L_Edit1.SelectedIndex = -1
            Dato_L_Edit1.Enabled = False
            AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
            AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
            AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
            Modulo_Azioni()
            Modifica = False
            modifica_database = True
        Else
            ' In save mode the slot text that the cascade filled during selection is cleared,
            ' since no row was stored. In "Modifica" mode the text stays. Either way the editor
            ' returns to slot 0.
            MessaggioComunicazione("Dati set incompleti !!!", False, True)
            If azione_edit = "Salva" Then
                TxtNodo(azione_sel).Text = ""
                TxtPerif(azione_sel).Text = ""
                TxtDatoH(azione_sel).Text = ""
                TxtDatoL(azione_sel).Text = ""
            End If
            Posiziona_edit_azione(0)
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Top of the cascade. It first locks every slot button except the selected one so the slot
    ''' cannot change mid-edit, then fills the slot's node text, clears the lower fields and
    ''' rebuilds the peripheral, data H and data L combos. Buttons unlock when Posiziona_edit_azione
    ''' runs again.
    ''' </summary>
    Private Sub Nodo_edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nodo_edit1.SelectedIndexChanged
        On Error GoTo Errore
        Dim tabella As New DatiDataSet.PerifericheDataTable
        Dim tabella1 As New DatiDataSet.PerifericheDataTable
        Dim binding As New BindingSource
        Dim tasti() As Button = {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        For a = 0 To 9
            If azione_sel = a Then
                tasti(a).BackColor = System.Drawing.Color.Red
                tasti(a).Enabled = True
            Else
                tasti(a).BackColor = System.Drawing.Color.Gray
                tasti(a).Enabled = False
            End If
        Next
        Dim TxtNodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim TxtPerif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim TxtDatoH() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        ' The button lock above runs even when the selection is cleared, but nothing else does.
        If Nodo_edit1.SelectedIndex < 0 Then Exit Sub
        ' Detached while the lower combos are rebuilt, so their own handlers do not fire on the
        ' repopulation.
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        ' The "T/T-NODI" entry loads type groups across all nodes and leaves tabella as an empty
        ' new table. Any other node loads the peripherals of node Col4 plus that node's type
        ' groups.
        If Nodo_edit1.SelectedItem.Col2 = "T/T-NODI" Then
            tabella1 = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo_Tutti
        Else
            tabella = PerifericheTableAdapter.Periferiche_Presenti_Nodo(CInt(Nodo_edit1.SelectedItem.Col4))
            tabella1 = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo(CInt(Nodo_edit1.SelectedItem.Col4))
        End If
        TxtNodo(azione_sel).Text = Nodo_edit1.SelectedItem.Col2
        TxtPerif(azione_sel).Text = ""
        TxtDatoH(azione_sel).Text = ""
        TxtDatoL(azione_sel).Text = ""
        ' The order matters because each list is built from the current state of the combo above
        ' it.
        Call Prepara_Rotolo_Periferiche(Nodo_edit1, Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, tabella, tabella1, binding)
        Call Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)
        Call Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, tabella)
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Second level: writes the peripheral's Col3 into the slot, clears both data fields, and
    ''' rebuilds data H and data L from table_periferiche_modulo rather than the node's table.
    ''' </summary>
    Private Sub Periferica_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Periferica_Edit1.SelectedIndexChanged
        On Error GoTo Errore
        Dim TxtPerif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim TxtDatoH() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Periferica_Edit1.SelectedIndex = -1 Then Exit Sub
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        TxtPerif(azione_sel).Text = Periferica_Edit1.SelectedItem.Col3
        TxtDatoH(azione_sel).Text = ""
        TxtDatoL(azione_sel).Text = ""
        Call Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)
        Call Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, table_periferiche_modulo)
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Third level: stores the data H item's Col1 and clears data L before its list is rebuilt.
    ''' </summary>
    Private Sub Dato_H_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_H_Edit1.SelectedIndexChanged
        On Error GoTo Errore
        Dim TxtDatoH() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Dato_H_Edit1.SelectedIndex = -1 Then Exit Sub
        TxtDatoH(azione_sel).Text = Dato_H_Edit1.SelectedItem.Col1
        TxtDatoL(azione_sel).Text = ""
        Call Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, table_periferiche_modulo)
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Last level: copies the chosen data L item's Col1 into the selected slot.
    ''' </summary>
    Private Sub Dato_L_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_L_Edit1.SelectedIndexChanged
        On Error GoTo Errore
        Dim TxtDatoL() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Dato_L_Edit1.SelectedIndex = -1 Then Exit Sub
        TxtDatoL(azione_sel).Text = Dato_L_Edit1.SelectedItem.Col1
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
    ''' <summary>
    ''' Button_AZn selects slot n − 1, so Button_AZ1 is slot 0.
    ''' </summary>
    Private Sub Button_AZ1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ1.Click
        Call Posiziona_edit_azione(0)
    End Sub
    Private Sub Button_AZ2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ2.Click
        Call Posiziona_edit_azione(1)
    End Sub
    Private Sub Button_AZ3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ3.Click
        Call Posiziona_edit_azione(2)
    End Sub
    Private Sub Button_AZ4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ4.Click
        Call Posiziona_edit_azione(3)
    End Sub
    Private Sub Button_AZ5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ5.Click
        Call Posiziona_edit_azione(4)
    End Sub
    Private Sub Button_AZ6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ6.Click
        Call Posiziona_edit_azione(5)
    End Sub
    Private Sub Button_AZ7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ7.Click
        Call Posiziona_edit_azione(6)
    End Sub
    Private Sub Button_AZ8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ8.Click
        Call Posiziona_edit_azione(7)
    End Sub
    Private Sub Button_AZ9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ9.Click
        Call Posiziona_edit_azione(8)
    End Sub
    Private Sub Button_AZ10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AZ10.Click
        Call Posiziona_edit_azione(9)
    End Sub
    ''' <summary>
    ''' One button both saves and deletes, following the azione_edit mode set by
    ''' Posiziona_edit_azione.
    ''' </summary>
    Private Sub Sal_Elim_Azione_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Sal_Elim_Azione.Click
        Call Salva_Elimina_Azione()
    End Sub
    ''' <summary>
    ''' Any text change after the control's window handle exists marks the scenario as modified and
    ''' shows the save button. The IsHandleCreated check skips changes made before then.
    ''' </summary>
    Private Sub Etichetta_Scenario_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Etichetta_Scenario.TextChanged
        On Error GoTo Errore
        If Etichetta_Scenario.IsHandleCreated Then
            ButtonSalva_scenario.Visible = True
            Modifica_scen = True
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
End Class
