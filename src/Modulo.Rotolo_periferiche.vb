' Fills the peripheral combo box of a row once a node is chosen, and turns a scene, sequence or
' delay value into a byte when no peripheral is involved. Both Prepara routines build a fresh
' three-column table (Numero, Tipo, Descrizione), fill it from the peripheral table through a type
' filter, and bind it to the combo box and the given BindingSource. When no node is selected, they
' instead clear and disable the peripheral combo box and both data combo boxes, so those can only
' be used after a node is picked.
Imports System.IO.Ports
Imports System.Windows.Forms
Imports MTGCComboBox

Partial Module Modulo

    Public Function converti_dato_azione_senza_periferica(ByVal valore As String) As Byte
        'passo dato della scena/sequenza/ritardo e converto
        If Mid(valore, 1, 1) = "#" Then
            valore = valore.Trim("#"c)
        Else
            valore = "255"
        End If
        ' Val reads the leading digits as a Double, which is then narrowed to the Byte return.
        Return Val(valore)
    End Function

    Public Sub Prepara_Rotolo_Perif_master_AL(ByRef nodo_rotolo As MTGCComboBox, ByRef periferica_rotolo As MTGCComboBox, _
                                                ByRef dato_h_rotolo As MTGCComboBox, ByRef dato_l_rotolo As MTGCComboBox, _
                                                ByRef table_periferica As DatiDataSet.PerifericheDataTable, _
                                                ByRef Periferica_pos As BindingSource)
        ' Any runtime error, such as CStr on a null Tipo cell, skips the remaining steps and only
        ' shows Err.Description in a message box.
        On Error GoTo errore
        Dim rigua_combo As DataRow
        ' A new table is built on every call, so rebinding replaces the whole previous list
        ' instead of adding to it.
        Dim colonna_combo As DataTable = New DataTable
        Dim riga_combo As Integer
        Dim riga_combo_master_array As Integer

        colonna_combo.Columns.Add("Numero", GetType(String))
        colonna_combo.Columns.Add("Tipo", GetType(String))
        colonna_combo.Columns.Add("Descrizione", GetType(String))
        If nodo_rotolo.SelectedIndex <> -1 Then                     'se un nodo è stato selezionato....
            periferica_rotolo.Items.Clear()
            periferica_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.DaTabellaSelezionata

            ' These names must match the columns added above, because the combo box reads its
            ' display columns from SourceDataTable by these names.
            periferica_rotolo.SourceDataString = New String(2) {"Numero", "Tipo", "Descrizione"}

            ' The insert position starts at zero and rises by one per kept row, so InsertAt
            ' appends rows in their source order.
            riga_combo_master_array = 0
            'popolo la combobox
            If table_periferica.Rows.Count > 0 Then
                For riga_combo = 0 To table_periferica.Rows.Count - 1
                    ' Only peripherals whose type passes the master-alarm check are listed. If
                    ' none pass, the combo box is bound to an empty table but is still enabled.
                    If periferica_esegue_allarmi_master(CStr(table_periferica.Rows(riga_combo).Item("Tipo"))) Then
                        rigua_combo = colonna_combo.NewRow
                        rigua_combo.Item("Numero") = table_periferica.Rows(riga_combo).Item("Numero").ToString
                        rigua_combo.Item("Tipo") = table_periferica.Rows(riga_combo).Item("Tipo")
                        rigua_combo.Item("Descrizione") = table_periferica.Rows(riga_combo).Item("Descrizione")
                        colonna_combo.Rows.InsertAt(rigua_combo, riga_combo_master_array)
                        riga_combo_master_array = riga_combo_master_array + 1
                    End If
                Next
            End If

            ' The BindingSource and the combo box share the same table, so a position on one
            ' matches a row on the other.
            Periferica_pos.DataSource = colonna_combo
            periferica_rotolo.SourceDataTable = colonna_combo
            ' The selection and text are cleared so that no choice carries over from the previous
            ' node's list.
            periferica_rotolo.SelectedIndex = -1
            periferica_rotolo.Text = ""
            periferica_rotolo.Enabled = True
        Else                                                        'se il nodo non è stato selezionato....
            ' Both data combo boxes depend on the peripheral choice, so they are reset and locked
            ' along with it.
            nodo_rotolo.SelectedIndex = -1
            periferica_rotolo.SelectedIndex = -1
            periferica_rotolo.Enabled = False

            dato_h_rotolo.SelectedIndex = -1
            dato_h_rotolo.Enabled = False
            dato_l_rotolo.SelectedIndex = -1
            dato_l_rotolo.Enabled = False
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
    End Sub

    Public Sub Prepara_Rotolo_Periferiche(ByRef nodo_rotolo As MTGCComboBox, ByRef periferica_rotolo As MTGCComboBox, _
                                            ByRef dato_h_rotolo As MTGCComboBox, ByRef dato_l_rotolo As MTGCComboBox, _
                                            ByRef table_periferica As DatiDataSet.PerifericheDataTable, _
                                            ByRef table_periferica_broadcast As DatiDataSet.PerifericheDataTable, _
                                            ByRef Periferica_pos As BindingSource)
        On Error GoTo errore
        Dim rigua_combo As DataRow
        Dim colonna_combo As DataTable = New DataTable
        Dim riga_combo As Integer
        Dim riga_combo_master_array As Integer

        colonna_combo.Columns.Add("Numero", GetType(String))
        colonna_combo.Columns.Add("Tipo", GetType(String))
        colonna_combo.Columns.Add("Descrizione", GetType(String))
        If nodo_rotolo.SelectedIndex <> -1 Then                     'se un nodo è stato selezionato....
            periferica_rotolo.Items.Clear()
            periferica_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.DaTabellaSelezionata

            periferica_rotolo.SourceDataString = New String(2) {"Numero", "Tipo", "Descrizione"}

            riga_combo_master_array = 0
            'popolo la combobox
            If table_periferica.Rows.Count > 0 Then
                For riga_combo = 0 To table_periferica.Rows.Count - 1
                    ' Regular peripherals are filtered by periferica_esegue_azioni instead of the
                    ' master-alarm check used above.
                    If periferica_esegue_azioni(CStr(table_periferica.Rows(riga_combo).Item("Tipo"))) Then
                        rigua_combo = colonna_combo.NewRow
                        rigua_combo.Item("Numero") = table_periferica.Rows(riga_combo).Item("Numero").ToString
                        rigua_combo.Item("Tipo") = table_periferica.Rows(riga_combo).Item("Tipo")
                        rigua_combo.Item("Descrizione") = table_periferica.Rows(riga_combo).Item("Descrizione")
                        colonna_combo.Rows.InsertAt(rigua_combo, riga_combo_master_array)
                        riga_combo_master_array = riga_combo_master_array + 1
                    End If
                Next
            End If

            ' Broadcast entries keep using the running insert position, so they always come after
            ' every regular peripheral.
            If table_periferica_broadcast.Rows.Count > 0 Then
                'esiste broadcast
                For riga_combo = 0 To table_periferica_broadcast.Rows.Count - 1
                    If periferica_comandabile_brodcast(CStr(table_periferica_broadcast.Rows(riga_combo).Item("Tipo"))) Then
                        rigua_combo = colonna_combo.NewRow
                        ' A broadcast entry has no device number. Its Numero is "T-" followed by
                        ' the value that converti_tipo_periferica_value returns for the type,
                        ' which keeps it apart from the plain numbers of single peripherals.
                        rigua_combo.Item("Numero") = "T-" & converti_tipo_periferica_value(CStr(table_periferica_broadcast.Rows(riga_combo).Item("Tipo"))).ToString
                        rigua_combo.Item("Tipo") = table_periferica_broadcast.Rows(riga_combo).Item("Tipo")
                        ' Tipo is joined to a string with +, so a null type cell raises an error
                        ' that goes to the handler.
                        rigua_combo.Item("Descrizione") = "T/T Periferiche " + table_periferica_broadcast.Rows(riga_combo).Item("Tipo")
                        colonna_combo.Rows.InsertAt(rigua_combo, riga_combo_master_array)
                        riga_combo_master_array = riga_combo_master_array + 1
                    End If
                Next
            End If

            Periferica_pos.DataSource = colonna_combo
            periferica_rotolo.SourceDataTable = colonna_combo
            periferica_rotolo.SelectedIndex = -1
            periferica_rotolo.Text = ""
            periferica_rotolo.Enabled = True

        Else                                                        'se il nodo non è stato selezionato....
            nodo_rotolo.SelectedIndex = -1
            periferica_rotolo.SelectedIndex = -1
            periferica_rotolo.Enabled = False

            dato_h_rotolo.SelectedIndex = -1
            dato_h_rotolo.Enabled = False
            dato_l_rotolo.SelectedIndex = -1
            dato_l_rotolo.Enabled = False
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
    End Sub

End Module
