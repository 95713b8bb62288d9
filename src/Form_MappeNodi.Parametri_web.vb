' Loads one site's mail-server and alarm settings from the database into the web-parameters
' controls and tracks the user's edits to them until they are saved. Aggiorna_parametri_Web reads
' the peripheral list and the parameters row for Master_sede. It fills the search combo, splits
' the stored mail address into four octet boxes and resolves descriptions for the master alarm
' peripheral and the associated SIC unit through the table adapters. Each change handler then sets
' modifica_etichette_Web, shows Button_salva_web and disables Esci, and the four octet boxes also
' range-check their text. KeyPress filters keep those boxes to digits, and Button_salva_web_Click
' writes the "Parametri" set only while the flag is set.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads Master_sede's parameters into the controls, replacing whatever a previous call left.
    ''' It expects Parametri_Sede_GetDataBy to return at least one row and reads only the first one.
    ''' </summary>
    Private Sub Aggiorna_parametri_Web()
        Dim tmp_IP As String, pos As Integer
        On Error GoTo errore
        RemoveHandler Ip_posta1.TextChanged, AddressOf Ip_posta1_TextChanged
        RemoveHandler Ip_posta2.TextChanged, AddressOf Ip_posta2_TextChanged
        RemoveHandler Ip_posta3.TextChanged, AddressOf Ip_posta3_TextChanged
        RemoveHandler Ip_posta4.TextChanged, AddressOf Ip_posta4_TextChanged
        RemoveHandler Porta_posta.TextChanged, AddressOf Porta_posta_TextChanged
        RemoveHandler User_posta.TextChanged, AddressOf User_posta_TextChanged
        RemoveHandler Pw_posta.TextChanged, AddressOf Pw_posta_TextChanged
        RemoveHandler Mittente_nome.TextChanged, AddressOf Mittente_nome_TextChanged
        RemoveHandler Mittente_posta.TextChanged, AddressOf Mittente_posta_TextChanged
        RemoveHandler Text_sede_master.TextChanged, AddressOf Text_sede_master_TextChanged
        RemoveHandler Check_autor_posta.CheckedChanged, AddressOf Check_autor_posta_CheckedChanged
        RemoveHandler Chek_Notifiche_allarmi.CheckedChanged, AddressOf Chek_Notifiche_allarmi_CheckedChanged
        RemoveHandler Chek_Lan_allarmi.CheckedChanged, AddressOf Chek_Lan_allarmi_CheckedChanged
        RemoveHandler Chek_Rele_Buzzer.CheckedChanged, AddressOf Chek_Rele_Buzzer_CheckedChanged
        ' tabella_E10 feeds only the search combo. Every other value in this method comes from
        ' tabella_param_web_sede.
        Dim tabella_E10 As DataTable = PerifericheTableAdapter.Centrali_SIC_GetDataBy(Master_sede)
        Dim tabella_param_web_sede As DataTable = SediTableAdapter.Parametri_Sede_GetDataBy(Master_sede)

        ' Handlers are detached while the controls are filled, so loading values from the database
        ' does not mark the screen as changed, show the save button or disable Esci. They are
        ' attached again at the end of the load, also when the load fails.
        RemoveHandler Ricerca_centrali_sede.SelectedIndexChanged, AddressOf Ricerca_centrali_sede_SelectedIndexChanged
        ' The combo is emptied and rebound to tabella_E10, showing the Tipo, Descrizione, Numero
        ' and N_Nodo columns. Its own SelectedIndexChanged handler is off only for these lines, so
        ' rebinding does not act as a user pick.
        Ricerca_centrali_sede.Text = ""
        Ricerca_centrali_sede.Items.Clear()
        Ricerca_centrali_sede.LoadingType = MTGCComboBox.CaricamentoCombo.ComboInLoc
        Ricerca_centrali_sede.SourceDataString = New String() {"Tipo", "Descrizione", "Numero", "N_Nodo"}
        Ricerca_centrali_sede.SourceDataTable = tabella_E10
        ' Index -1 leaves no peripheral selected after the rebind, so the combo starts blank for
        ' every site.
        Ricerca_centrali_sede.SelectedIndex = -1
        AddHandler Ricerca_centrali_sede.SelectedIndexChanged, AddressOf Ricerca_centrali_sede_SelectedIndexChanged
        ' Every field is blanked before reading, so a column that is DBNull for this site shows
        ' empty instead of keeping the previous site's value.
        Ip_posta1.Text = ""
        Ip_posta2.Text = ""
        Ip_posta3.Text = ""
        Ip_posta4.Text = ""
        Porta_posta.Text = ""
        Check_autor_posta.Checked = False
        Chek_Notifiche_allarmi.Checked = False
        Chek_Lan_allarmi.Checked = False
        Chek_Rele_Buzzer.Checked = False
        User_posta.Text = ""
        Pw_posta.Text = ""
        Mittente_nome.Text = ""
        Mittente_posta.Text = ""
        Text_sede_master.Text = ""
        TextBox_nem_sede.Text = ""
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Sede")) Then
            Text_sede_master.Text = tabella_param_web_sede.Rows(0).Item("Sede")
        End If
        ' ID_Sede has no DBNull check. A null here raises a conversion error, which goes to errore
        ' and leaves all the later fields in their cleared state.
        TextBox_nem_sede.Text = tabella_param_web_sede.Rows(0).Item("ID_Sede")
        ' Inserimento indirizzo provvider di posta
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("IP_Provaider_posta")) Then
            tmp_IP = tabella_param_web_sede.Rows(0).Item("IP_Provaider_posta")
            pos = InStr(tmp_IP, ".")
            ' An octet is copied only if Val gives 0 to 255, otherwise its box stays blank. Val
            ' returns 0 for text with no leading digits, so such text passes this test.
            If Val(Mid(tmp_IP, 1, pos - 1)) >= 0 And Val(Mid(tmp_IP, 1, pos - 1)) <= 255 Then Ip_posta1.Text = Mid(tmp_IP, 1, pos - 1)
            ' The length Len(tmp_IP) is longer than the remainder. Mid stops at the end of the
            ' string, so this keeps everything after the dot.
            tmp_IP = Mid(tmp_IP, pos + 1, Len(tmp_IP))
            ' With fewer than three dots InStr returns 0, and the next Mid gets a length of -1,
            ' which raises an error and jumps to errore. Octet boxes already filled keep their
            ' values.
            pos = InStr(tmp_IP, ".")
            If Val(Mid(tmp_IP, 1, pos - 1)) >= 0 And Val(Mid(tmp_IP, 1, pos - 1)) <= 255 Then Ip_posta2.Text = Mid(tmp_IP, 1, pos - 1)
            tmp_IP = Mid(tmp_IP, pos + 1, Len(tmp_IP))
            pos = InStr(tmp_IP, ".")
            If Val(Mid(tmp_IP, 1, pos - 1)) >= 0 And Val(Mid(tmp_IP, 1, pos - 1)) <= 255 Then Ip_posta3.Text = Mid(tmp_IP, 1, pos - 1)
            tmp_IP = Mid(tmp_IP, pos + 1, Len(tmp_IP))
            If (Val(tmp_IP) >= 0 And Val(tmp_IP) <= 255) Then Ip_posta4.Text = tmp_IP
        End If
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Porta_posta")) Then Porta_posta.Text = tabella_param_web_sede.Rows(0).Item("Porta_posta")

        ' The check boxes were all set False above, so only a stored True changes them and any
        ' other value leaves them unchecked.
        If tabella_param_web_sede.Rows(0).Item("Accesso_autenticato") = True Then Check_autor_posta.Checked = True
        If tabella_param_web_sede.Rows(0).Item("Notifiche_allarmi") = True Then Chek_Notifiche_allarmi.Checked = True
        If tabella_param_web_sede.Rows(0).Item("Lan_allarmi") = True Then Chek_Lan_allarmi.Checked = True
        If tabella_param_web_sede.Rows(0).Item("Rele_master") = True Then Chek_Rele_Buzzer.Checked = True
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("User_posta")) Then User_posta.Text = tabella_param_web_sede.Rows(0).Item("User_posta")
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Pw_posta")) Then Pw_posta.Text = tabella_param_web_sede.Rows(0).Item("Pw_posta")
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Mittente_nome")) Then Mittente_nome.Text = tabella_param_web_sede.Rows(0).Item("Mittente_nome")
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Mittente_indirizzo")) Then Mittente_posta.Text = tabella_param_web_sede.Rows(0).Item("Mittente_indirizzo")

        ' The four alarm-target fields are cleared together and stay blank unless Nodo_master_AL
        ' is set. Dato H and Dato L also need Periferica_master_AL.
        Text_nodo_1.Text = "" : Text_perif_1.Text = "" : Text_dato_H_1.Text = "" : Text_dato_L_1.Text = ""
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Nodo_master_AL")) Then
            ' Format with an empty style turns the stored node number into its plain string form,
            ' which is the form every adapter lookup here receives.
            Text_nodo_1.Text = NodoTableAdapter.Estrai_Descrizione(Format(tabella_param_web_sede.Rows(0).Item("Nodo_master_AL"), ""))
            If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("Periferica_master_AL")) Then
                Dim valore_perif As Integer, Descr_periferica As String
                valore_perif = tabella_param_web_sede.Rows(0).Item("Periferica_master_AL")
                ' The peripheral description is looked up for every peripheral number. The type
                ' lookup below is limited by the number filter.
                Text_perif_1.Text = PerifericheTableAdapter.EstraiDescrizionePeriferica(Format(valore_perif, ""), Format(tabella_param_web_sede.Rows(0).Item("Nodo_master_AL"), ""))

                Descr_periferica = ""
                ' The type lookup runs only for peripheral numbers 251, 252, 254 and those below 192.
                ' Any other number leaves Descr_periferica empty, so Dato H and Dato L stay blank.
                If valore_perif = 251 Or valore_perif = 252 Or valore_perif = 254 Or valore_perif < 192 Then
                    Descr_periferica = PerifericheTableAdapter.Estrai_Tipo(Format(valore_perif, ""), Format(tabella_param_web_sede.Rows(0).Item("Nodo_master_AL"), ""))
                End If

                ' For peripheral 254, Dato H is always the fixed text "RL NODO-v1" and the stored
                ' Dato_H_master_AL is ignored. Dato L comes from the value converti_dato_h_value
                ' gives for that text, with the peripheral number 254 passed as the third argument
                ' in place of the stored Dato_L_master_AL.
                If (valore_perif = 254) Then
                    If Descr_periferica <> "" Then
                        Text_dato_H_1.Text = "RL NODO-v1"
                        Text_dato_L_1.Text = converti_dato_l_stringa(converti_tipo_periferica_value(Descr_periferica), converti_dato_h_value(Descr_periferica, "RL NODO-v1", 0), valore_perif)
                    End If
                Else
                    ' For the other accepted numbers, both fields are rebuilt from the stored
                    ' Dato_H_master_AL and Dato_L_master_AL, converted according to the
                    ' peripheral's type code.
                    If Descr_periferica <> "" Then
                        Text_dato_H_1.Text = converti_dato_h_stringa(converti_tipo_periferica_value(Descr_periferica), tabella_param_web_sede.Rows(0).Item("Dato_H_master_AL"))
                        Text_dato_L_1.Text = converti_dato_l_stringa(converti_tipo_periferica_value(Descr_periferica), tabella_param_web_sede.Rows(0).Item("Dato_H_master_AL"), tabella_param_web_sede.Rows(0).Item("Dato_L_master_AL"))
                    End If
                End If
            End If
        End If
        Text_centrale.Text = ""
        Text_mod_sic.Text = ""
        ' master_sic stays 0 and both SIC fields stay blank unless both SIC_Abinata_Nodo and
        ' SIC_Abinata_Periferica are non-null.
        Dim master_sic As Integer = 0
        If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("SIC_Abinata_Nodo")) Then
            If Not IsDBNull(tabella_param_web_sede.Rows(0).Item("SIC_Abinata_Periferica")) Then
                master_sic = tabella_param_web_sede.Rows(0).Item("SIC_Abinata_Periferica")

                Text_centrale.Text = PerifericheTableAdapter.EstraiDescrizionePeriferica(Format(master_sic, ""), Format(tabella_param_web_sede.Rows(0).Item("SIC_Abinata_Nodo"), ""))
                ' Unlike the alarm peripheral above, the type lookup here runs for any peripheral
                ' number, with no 192/251/252/254 filter.
                Text_mod_sic.Text = PerifericheTableAdapter.Estrai_Tipo(Format(master_sic, ""), Format(tabella_param_web_sede.Rows(0).Item("SIC_Abinata_Nodo"), ""))
            End If
        End If
' fine is reached both after a normal load and through Resume fine from errore.
fine:
        AddHandler Ip_posta1.TextChanged, AddressOf Ip_posta1_TextChanged
        AddHandler Ip_posta2.TextChanged, AddressOf Ip_posta2_TextChanged
        AddHandler Ip_posta3.TextChanged, AddressOf Ip_posta3_TextChanged
        AddHandler Ip_posta4.TextChanged, AddressOf Ip_posta4_TextChanged
        AddHandler Porta_posta.TextChanged, AddressOf Porta_posta_TextChanged
        AddHandler User_posta.TextChanged, AddressOf User_posta_TextChanged
        AddHandler Pw_posta.TextChanged, AddressOf Pw_posta_TextChanged
        AddHandler Mittente_nome.TextChanged, AddressOf Mittente_nome_TextChanged
        AddHandler Mittente_posta.TextChanged, AddressOf Mittente_posta_TextChanged
        AddHandler Text_sede_master.TextChanged, AddressOf Text_sede_master_TextChanged
        AddHandler Check_autor_posta.CheckedChanged, AddressOf Check_autor_posta_CheckedChanged
        AddHandler Chek_Notifiche_allarmi.CheckedChanged, AddressOf Chek_Notifiche_allarmi_CheckedChanged
        AddHandler Chek_Lan_allarmi.CheckedChanged, AddressOf Chek_Lan_allarmi_CheckedChanged
        AddHandler Chek_Rele_Buzzer.CheckedChanged, AddressOf Chek_Rele_Buzzer_CheckedChanged
        ' Exit Sub stops the normal path from falling into errore after the handlers are attached
        ' again.
        Exit Sub
' Any error, including Rows(0) on a query that returned no row, shows its text and resumes at
' fine. That runs the AddHandler block, so after a failed load the edit handlers are attached again.
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' IsHandleCreated keeps text set before the control has a window handle from counting as an
    ''' edit. The load method also detaches this handler while it fills the box.
    ''' </summary>
    Private Sub Text_sede_master_TextChanged(sender As System.Object, e As System.EventArgs) Handles Text_sede_master.TextChanged
        If Text_sede_master.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Accepts 0 to 255 and otherwise shows the message and empties the box. Emptying raises
    ''' TextChanged again, and Val("") is 0, which passes, so even a rejected entry leaves the
    ''' screen marked as changed. Typing 3, 0, 0 gives "3" and "30", then "300" clears the whole
    ''' box.
    ''' </summary>
    Private Sub Ip_posta2_TextChanged(sender As System.Object, e As System.EventArgs) Handles Ip_posta2.TextChanged
        If Ip_posta2.IsHandleCreated = True Then
            If Val(Ip_posta2.Text) >= 0 And Val(Ip_posta2.Text) <= 255 Then
                modifica_etichette_Web = True
                Button_salva_web.Visible = True
                Esci.Enabled = False
            Else
                MessaggioComunicazione("Valore non valido !", True, True)
                Ip_posta2.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The first octet must be above 0, so "0" is rejected. Setting Text to "" then raises this
    ''' handler once more, Val("") fails the same test and the message shows a second time. Clearing
    ''' the box by hand also shows the message.
    ''' </summary>
    Private Sub Ip_posta1_TextChanged(sender As System.Object, e As System.EventArgs) Handles Ip_posta1.TextChanged
        If Ip_posta1.IsHandleCreated = True Then
            If Val(Ip_posta1.Text) > 0 And Val(Ip_posta1.Text) <= 255 Then
                modifica_etichette_Web = True
                Button_salva_web.Visible = True
                Esci.Enabled = False
            Else
                MessaggioComunicazione("Valore non valido !", True, True)
                Ip_posta1.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 255 rule and clearing behaviour as Ip_posta2.
    ''' </summary>
    Private Sub Ip_posta4_TextChanged(sender As System.Object, e As System.EventArgs) Handles Ip_posta4.TextChanged
        If Ip_posta4.IsHandleCreated = True Then
            If Val(Ip_posta4.Text) >= 0 And Val(Ip_posta4.Text) <= 255 Then
                modifica_etichette_Web = True
                Button_salva_web.Visible = True
                Esci.Enabled = False
            Else
                MessaggioComunicazione("Valore non valido !", True, True)
                Ip_posta4.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same 0 to 255 rule and clearing behaviour as Ip_posta2.
    ''' </summary>
    Private Sub Ip_posta3_TextChanged(sender As System.Object, e As System.EventArgs) Handles Ip_posta3.TextChanged
        If Ip_posta3.IsHandleCreated = True Then
            If Val(Ip_posta3.Text) >= 0 And Val(Ip_posta3.Text) <= 255 Then
                modifica_etichette_Web = True
                Button_salva_web.Visible = True
                Esci.Enabled = False
            Else
                MessaggioComunicazione("Valore non valido !", True, True)
                Ip_posta3.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The text fields without validation mark any change, including emptying the box, as an edit
    ''' to save.
    ''' </summary>
    Private Sub User_posta_TextChanged(sender As System.Object, e As System.EventArgs) Handles User_posta.TextChanged
        If User_posta.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Porta_posta_TextChanged(sender As System.Object, e As System.EventArgs) Handles Porta_posta.TextChanged
        If Porta_posta.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Pw_posta_TextChanged(sender As System.Object, e As System.EventArgs) Handles Pw_posta.TextChanged
        If Pw_posta.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Mittente_nome_TextChanged(sender As System.Object, e As System.EventArgs) Handles Mittente_nome.TextChanged
        If Mittente_nome.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Mittente_posta_TextChanged(sender As System.Object, e As System.EventArgs) Handles Mittente_posta.TextChanged
        If Mittente_posta.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Any toggle counts as an edit, even one that puts the box back to its loaded state. Nothing
    ''' here resets modifica_etichette_Web.
    ''' </summary>
    Private Sub Check_autor_posta_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Check_autor_posta.CheckedChanged
        If Check_autor_posta.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Chek_Notifiche_allarmi_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Chek_Notifiche_allarmi.CheckedChanged
        If Chek_Notifiche_allarmi.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Chek_Lan_allarmi_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Chek_Lan_allarmi.CheckedChanged
        If Chek_Lan_allarmi.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    Private Sub Chek_Rele_Buzzer_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Chek_Rele_Buzzer.CheckedChanged
        If Chek_Rele_Buzzer.IsHandleCreated = True Then
            modifica_etichette_Web = True
            Button_salva_web.Visible = True
            Esci.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keys other than digits, code 8 and code 24 are turned into Chr(0), which the text box does
    ''' not insert, and a message is shown. The 0 to 255 limit is enforced separately in
    ''' Ip_posta1_TextChanged.
    ''' </summary>
    Private Sub Ip_posta1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ip_posta1.KeyPress
        On Error GoTo errore
        Dim x As Short
        x = Asc(e.KeyChar)
        ' x holds the key's character code, so the range test compares codes. Digits lie between
        ' Asc("0") and Asc("9").
        If x < Asc("0") Or x > Asc("9") Then
            If x <> 24 And x <> 8 Then
                x = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        e.KeyChar = Chr(x)
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Same digit filter as Ip_posta1_KeyPress, applied to the second octet.
    ''' </summary>
    Private Sub Ip_posta2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ip_posta2.KeyPress
        On Error GoTo errore
        Dim x As Short
        x = Asc(e.KeyChar)
        If x < Asc("0") Or x > Asc("9") Then
            If x <> 24 And x <> 8 Then
                x = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        e.KeyChar = Chr(x)
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Same digit filter as Ip_posta1_KeyPress, applied to the third octet.
    ''' </summary>
    Private Sub Ip_posta3_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ip_posta3.KeyPress
        On Error GoTo errore
        Dim x As Short
        x = Asc(e.KeyChar)
        If x < Asc("0") Or x > Asc("9") Then
            If x <> 24 And x <> 8 Then
                x = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        e.KeyChar = Chr(x)
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Same digit filter as Ip_posta1_KeyPress, applied to the fourth octet.
    ''' </summary>
    Private Sub Ip_posta4_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Ip_posta4.KeyPress
        On Error GoTo errore
        Dim x As Short
        x = Asc(e.KeyChar)
        If x < Asc("0") Or x > Asc("9") Then
            If x <> 24 And x <> 8 Then
                x = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        e.KeyChar = Chr(x)
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Saves only when some handler has set modifica_etichette_Web, so a click with no edits does
    ''' nothing. This handler does not clear the flag, hide the button or re-enable Esci itself.
    ''' </summary>
    Private Sub Button_salva_web_Click(sender As System.Object, e As System.EventArgs) Handles Button_salva_web.Click
        If modifica_etichette_Web = True Then
            Salva_Database_etichette("Parametri")
        End If
    End Sub

End Class
