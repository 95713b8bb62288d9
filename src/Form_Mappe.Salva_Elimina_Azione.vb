' Saves, edits or deletes rows of the Azione table using the edit combo boxes, and checks over the
' serial port whether a peripheral answers at a node. Salva_Elimina_Azione reads the shared
' azione_edit mode and azione_sel slot, writes the change through AzioneTableAdapter and reloads
' the table. It then resets the combos and calls Verifica_aggi_NODO and Modulo_Azioni.
' presenza_periferica sends a five-byte query on porta_rs232 and reads the reply that
' presenza_rs232 leaves in Var_instring.
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    'dichiarazioni Azioni

#Region "funzioni azioni"
    Public Sub Salva_Elimina_Azione()
        ' Any runtime error shows its description in a message box and leaves through Exit_Sub
        ' without resetting the form. Examples are FindByID_Azione returning Nothing or a failed
        ' Update.
        On Error GoTo errore
        Dim riga_temp As DataRow
        ' The four arrays hold the ten action slots in the same order, so azione_sel indexes them
        ' and must lie in 0 to 9.
        Dim Testi_nodo() As TextBox = {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Dim Testi_perif() As TextBox = {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Dim Testi_H() As TextBox = {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Dim Testi_L() As TextBox = {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        Dim Riga_azione As DatiDataSet.AzioneRow
        Dim dati_ok As Boolean = True
        Dim Messaggio_exit As String = ""
        ' A node is always required, while the peripheral and high-data selections count only when
        ' their combo is enabled.
        If Nodo_edit1.SelectedIndex < 0 Then
            dati_ok = False
        End If
        If Periferica_Edit1.Enabled And Periferica_Edit1.SelectedIndex < 0 Then
            dati_ok = False
        End If
        If Dato_H_Edit1.Enabled And Dato_H_Edit1.SelectedIndex < 0 Then
            dati_ok = False
        End If
        ' An enabled but empty low-data combo does not fail validation; it is set to its first
        ' entry instead.
        If Dato_L_Edit1.Enabled And Dato_L_Edit1.SelectedIndex < 0 Then
            dato_L_Edit1.selectedindex = 0
        End If
        Select Case azione_edit
            Case "Salva"
                If dati_ok = True Then
                    riga_temp = DatiDataSet.Azione.NewRow
                    riga_temp.Item("Nodo") = Val(Nodo_edit1.SelectedItem.col1)
                    If Periferica_Edit1.SelectedItem Is Nothing Then
                    ElseIf InStr(1, Periferica_Edit1.SelectedItem.col1, "T-") Then
                        riga_temp.Item("Periferica") = 192 + converti_tipo_periferica_value(Periferica_Edit1.SelectedItem.col2)
                    Else
                        riga_temp.Item("Periferica") = Val(Periferica_Edit1.SelectedItem.col1)
                    End If
                    riga_temp.Item("Dato_H") = Dato_H_Edit1.Text
                    riga_temp.Item("Dato_L") = Dato_L_Edit1.Text
                    riga_temp.Item("ID_Periferica") = Periferiche_row.ID_Periferiche
                    DatiDataSet.Azione.Rows.Add(riga_temp)
                    Messaggio_exit = "Dato Inserito !!"
                End If
            Case "Modifica"
                If dati_ok = True Then
                    ' The row to change is found by the ID stored for the selected slot in
                    ' azioni_ID_temp.
                    Riga_azione = DatiDataSet.Azione.FindByID_Azione(azioni_ID_temp(azione_sel))
                    Riga_azione.Item("Nodo") = Val(Nodo_edit1.SelectedItem.col1)
                    If Periferica_Edit1.SelectedItem Is Nothing Then
                    ElseIf InStr(1, Periferica_Edit1.SelectedItem.col1, "T-") Then
                        Riga_azione.Item("Periferica") = 192 + converti_tipo_periferica_value(Periferica_Edit1.SelectedItem.col2)
                    Else
                        Riga_azione.Item("Periferica") = Val(Periferica_Edit1.SelectedItem.col1)
                    End If
                    Riga_azione.Item("Dato_H") = Dato_H_Edit1.Text
                    Riga_azione.Item("Dato_L") = Dato_L_Edit1.Text
                    Riga_azione.Item("ID_Periferica") = Periferiche_row.ID_Periferiche
                    Messaggio_exit = "Dato Modificato !!"
                End If
            ' Deletion skips the dati_ok check, so an incomplete form never blocks it.
            Case "Elimina"
                Riga_azione = DatiDataSet.Azione.FindByID_Azione(azioni_ID_temp(azione_sel))
                Riga_azione.Delete()
                Messaggio_exit = "Dato Eliminato !!"
        End Select
        If dati_ok Or azione_edit = "Elimina" Then
            Me.Validate()
            ' Update writes the pending insert, edit or delete to the database, and Fill then
            ' reloads the table so it matches the stored rows.
            AzioneTableAdapter.Update(DatiDataSet.Azione)
            AzioneTableAdapter.Fill(Me.DatiDataSet.Azione)
            MessaggioComunicazione(Messaggio_exit, False, True, 3000)

            ' The handlers are detached so that clearing the combos below does not run their
            ' selection logic, and they are reattached afterwards.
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

            Verifica_aggi_NODO()
            Modulo_Azioni()
        Else
            MessaggioComunicazione("Dati set incompleti !!!", False, True, 3000)
            ' On a failed save, the slot's four text boxes are blanked before the edit position is
            ' reset.
            If azione_edit = "Salva" Then
                Testi_nodo(azione_sel).Text = ""
                Testi_perif(azione_sel).Text = ""
                Testi_H(azione_sel).Text = ""
                Testi_L(azione_sel).Text = ""
            End If
            Posiziona_edit_azione(0)
        End If
Exit_Sub:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume Exit_Sub
    End Sub

    Function presenza_periferica(ByVal N_Nodo As Int32, ByVal N_Periferica As Int32) As Boolean
        Dim Ris As Boolean
        Dim Dati_invio_seriale_Q(100) As Byte
        Dim checksum As Byte
        checksum = 0
        ' The frame is node, command 5, order 30, peripheral, then the XOR of those four bytes.
        ' For node 1 and peripheral 2 this gives 1 xor 5 xor 30 xor 2 = 24. CByte throws for
        ' values outside 0 to 255, and with no error handler here the exception reaches the
        ' caller.
        Dati_invio_seriale_Q(0) = CByte(N_Nodo)
        checksum = checksum Xor Dati_invio_seriale_Q(0)         'nodo
        Dati_invio_seriale_Q(1) = 5
        checksum = checksum Xor Dati_invio_seriale_Q(1)         'comando
        Dati_invio_seriale_Q(2) = 30
        checksum = checksum Xor Dati_invio_seriale_Q(2)         'ordine
        Dati_invio_seriale_Q(3) = CByte(N_Periferica)
        checksum = checksum Xor Dati_invio_seriale_Q(3)         'periferica
        Dati_invio_seriale_Q(4) = checksum
        ' Old input is discarded so that leftover bytes are not taken as the reply.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Dati_invio_seriale_Q, 0, 5)
        Ris = presenza_rs232(5, 5)
        If Ris Then
            ' A reply whose third and fourth bytes are both 255 is read as no peripheral present.
            If Var_instring(2) = 255 And Var_instring(3) = 255 Then Ris = False
        End If

        Return Ris

    End Function
#End Region

End Class
