' Edits and saves one site row of the Sedi table, the one at index Master_sede - 1, holding mail
' server settings and the alarm master's node, peripheral and data selections. Four combo boxes
' form a cascade (node, peripheral, high data, low data): each change handler fills the next box
' and then sets modifica_etichette_Web and shows Button_salva_web. Salva_Database_etichette copies
' the controls into the row and persists it through SediTableAdapter, and
' Button_el_par_all_master_Click clears and saves the same columns. Both set modifica_database,
' which Button_Esporta_file_Click checks before it opens the export panel.
Imports System.IO.Ports
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Net.Dns
Imports System.Net
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The values are set explicitly and are not in declaration order, so any code that stores or
    ''' compares them as Integer relies on these exact numbers.
    ''' </summary>
    Public Enum ProgressBarColor As Integer
        Red = 2
        Yellow = 3
        Green = 1
    End Enum


#Region "EQUIPAGGIAMENTI SW"
    ''' <summary>
    ''' Writes the form's mail and alarm-master settings into the Sedi row, then saves and reloads
    ''' the table. Only the value "Parametri" does anything; any other tipo goes straight to Fine.
    ''' Any runtime error shows its description and leaves through Fine.
    ''' </summary>
    Private Sub Salva_Database_etichette(ByVal tipo As String)
        On Error GoTo Errore

        Dim num_nodo As String
        Dim num_perif As String
        Dim num_dato_H_value As String
        Dim num_dato_L_value As String
        Dim num_dato_H As String = ""
        Dim num_dato_L As String = ""
        ' Master_sede is treated as 1-based, so site 1 maps to row index 0.
        Dim posizione As Integer = Master_sede - 1

        If tipo = "Parametri" Then
            ' The first octet must be 1 to 255 and the others 0 to 255. A bad octet only skips
            ' writing IP_Provaider_posta; the other fields below are still written and saved.
            If Val(Ip_posta1.Text) = 0 Or Val(Ip_posta1.Text) > 255 Then
                MessaggioComunicazione("Numero Ip non Valido !", False, True)
            Else
                If Val(Ip_posta2.Text) < 0 Or Val(Ip_posta2.Text) > 255 Then
                    MessaggioComunicazione("Numero Ip non Valido !", False, True)
                Else
                    If Val(Ip_posta3.Text) < 0 Or Val(Ip_posta3.Text) > 255 Then
                        MessaggioComunicazione("Numero Ip non Valido !", False, True)
                    Else
                        If Val(Ip_posta4.Text) < 0 Or Val(Ip_posta4.Text) > 255 Then
                            MessaggioComunicazione("Numero Ip non Valido !", False, True)
                        Else
                            DatiDataSet.Sedi.Rows(posizione).Item("IP_Provaider_posta") = Ip_posta1.Text + "." + Ip_posta2.Text + "." + Ip_posta3.Text + "." + Ip_posta4.Text
                        End If
                    End If
                End If
            End If
            If Len(Text_sede_master.Text) > 0 Then DatiDataSet.Sedi.Rows(posizione).Item("Sede") = Text_sede_master.Text
            ' For the optional text fields, an empty box is stored as DBNull rather than an empty
            ' string.
            If Len(Porta_posta.Text) > 0 Then
                DatiDataSet.Sedi.Rows(posizione).Item("Porta_posta") = Porta_posta.Text
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Porta_posta") = System.DBNull.Value
            End If
            DatiDataSet.Sedi.Rows(posizione).Item("Accesso_autenticato") = Check_autor_posta.Checked()
            DatiDataSet.Sedi.Rows(posizione).Item("Notifiche_allarmi") = Chek_Notifiche_allarmi.Checked()
            DatiDataSet.Sedi.Rows(posizione).Item("Lan_allarmi") = Chek_Lan_allarmi.Checked()
            DatiDataSet.Sedi.Rows(posizione).Item("Rele_master") = Chek_Rele_Buzzer.Checked()
            If Len(User_posta.Text) > 0 Then
                DatiDataSet.Sedi.Rows(posizione).Item("User_posta") = User_posta.Text
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("User_posta") = System.DBNull.Value
            End If
            If Len(Pw_posta.Text) > 0 Then
                DatiDataSet.Sedi.Rows(posizione).Item("Pw_posta") = Pw_posta.Text
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Pw_posta") = System.DBNull.Value
            End If
            If Len(Mittente_nome.Text) > 0 Then
                DatiDataSet.Sedi.Rows(posizione).Item("Mittente_nome") = Mittente_nome.Text
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Mittente_nome") = System.DBNull.Value
            End If
            If Len(Mittente_posta.Text) > 0 Then
                DatiDataSet.Sedi.Rows(posizione).Item("Mittente_indirizzo") = Mittente_posta.Text
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Mittente_indirizzo") = System.DBNull.Value
            End If
            ' A pink background marks a combo left without a selection, and the column is set to
            ' DBNull.
            If Nodo_edit1.SelectedIndex <> -1 Then
                DatiDataSet.Sedi.Rows(posizione).Item("Nodo_master_AL") = Nodo_edit1.SelectedItem.Col1
                Text_nodo_1.BackColor = Color.WhiteSmoke
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Nodo_master_AL") = System.DBNull.Value
                Text_nodo_1.BackColor = Color.LightPink
            End If
            num_perif = ""
            ' Col2 of the peripheral item supplies the value passed to both conversions below.
            ' When it is empty the save stops before Update, but columns already assigned stay
            ' changed in the in-memory row.
            If Periferica_Edit1.SelectedIndex <> -1 Then
                num_perif = Periferica_Edit1.SelectedItem.Col2
                DatiDataSet.Sedi.Rows(posizione).Item("Periferica_master_AL") = Periferica_Edit1.SelectedItem.Col1
                Text_perif_1.BackColor = Color.Aquamarine
                If num_perif = "" Then
                    MessaggioComunicazione("Attenzione !!! Operazione Annullata Periferica sconosciuta", True, True)
                    Exit Sub
                End If
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Periferica_master_AL") = System.DBNull.Value
                Text_perif_1.BackColor = Color.LightPink
            End If
            num_dato_H_value = ""
            num_dato_L_value = ""
            If Dato_H_Edit1.SelectedIndex <> -1 Then
                num_dato_H_value = Dato_H_Edit1.SelectedItem.Col1
                ' The stored value is whatever converti_dato_h_value returns for the peripheral
                ' and the chosen high value, not the raw combo text.
                DatiDataSet.Sedi.Rows(posizione).Item("Dato_H_master_AL") = converti_dato_h_value(num_perif, num_dato_H_value, num_dato_H)
                Text_dato_H_1.BackColor = Color.Silver
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Dato_H_master_AL") = System.DBNull.Value
                Text_dato_H_1.BackColor = Color.LightPink
            End If
            If Dato_L_Edit1.SelectedIndex <> -1 Then
                num_dato_L_value = Dato_L_Edit1.SelectedItem.Col1
                ' num_dato_H_value is still "" here when no high data was chosen, so the low
                ' conversion runs without a high value.
                DatiDataSet.Sedi.Rows(posizione).Item("Dato_L_master_AL") = converti_dato_l_value(num_perif, num_dato_H_value, num_dato_L_value)
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("Dato_L_master_AL") = System.DBNull.Value
            End If


            ' The associated unit's node comes from Col4 and its peripheral from Col3 of the
            ' selected item.
            If Ricerca_centrali_sede.SelectedIndex <> -1 Then
                DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Nodo") = Ricerca_centrali_sede.SelectedItem.Col4
                DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Periferica") = Ricerca_centrali_sede.SelectedItem.Col3
            Else
                DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Nodo") = System.DBNull.Value
                DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Periferica") = System.DBNull.Value
            End If

            ' The order matters: Validate and EndEdit push pending bound edits into the row,
            ' Update writes the changes to the database, and Fill reloads the table so the form
            ' shows the stored state.
            Me.Validate()
            Sedi_BindingSource.EndEdit()
            SediTableAdapter.Update(Me.DatiDataSet.Sedi)
            SediTableAdapter.Fill(DatiDataSet.Sedi)
            MessaggioComunicazione("Modifica Parametri WEB salvati in archivio !", False, True)
            modifica_etichette_Web = False
            ' Setting modifica_database lets Button_Esporta_file_Click open the project panel
            ' afterwards.
            modifica_database = True
            Button_salva_web.Visible = False
            Esci.Enabled = True

        End If

Fine:
        Exit Sub

' Resume Fine clears the error before the routine exits.
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' The project panel opens only after a successful save in this session. The command panel is
    ''' hidden in both cases.
    ''' </summary>
    Private Sub Button_Esporta_file_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Esporta_file.Click


        If modifica_database Then
            ' Centres the panel on the form. For example, a form 800 wide and a panel 300 wide
            ' give X = 250.
            Panel_Progetto.Location = New Point(((Me.Width - Panel_Progetto.Width) / 2), ((Me.Height - Panel_Progetto.Height) / 2))
            Panel_Progetto.Visible = True
        Else
            MessaggioComunicazione("Nessun Dato Modificato !!!!!", True, True)
        End If
        Panel_comandi.Visible = False

    End Sub

    Private Sub Button_Importa_file_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Importa_file.Click

        Importa_file()

    End Sub

    Private Sub Button_scen_archiviati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_scen_archiviati.Click

        Leggi_set_scenari("DATABASE", 0, 0, "")

    End Sub

    ''' <summary>
    ''' Restricts the password box to digits, does not allow 0 as the first digit, and reminds the
    ''' user of the six-digit minimum.
    ''' </summary>
    Private Sub TextBox_password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_password.KeyPress

        On Error GoTo Errore

        Dim Tasto As Short = Asc(e.KeyChar)     'Key code

        If Tasto < 48 Or Tasto > 57 Then
            'Tasti ammessi solo numerici e codici 24 e 8 (BackSpace)
            If Tasto <> 24 And Tasto <> 8 Then
                ' A rejected key is replaced by character 0 at the end, so it is not typed.
                Tasto = 0
                MessaggioComunicazione("Inserire solo carattari numerici!", True, True)
            End If
        End If
        If e.KeyChar = "0" And TextBox_password.TextLength = 0 Then
            MessaggioComunicazione("Non puoi inserire il primo carattere 0 !!!", True, True)
            Tasto = 0
        End If
        ' The length is read before this keystroke is added, so typing the sixth digit still shows
        ' the warning because the box holds five.
        If Len(TextBox_password.Text) < 6 Then
            MessaggioComunicazione("Attenzione inserisci nel campo Password almeno 6 cifre!", False, True)
        End If
        e.KeyChar = Chr(Tasto)
Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ip_server.Click

        GetIPAddress(Server_posta_text.Text)

    End Sub

    ''' <summary>
    ''' Resolves the name typed in Server_posta_text and spreads the resulting IPv4 address across
    ''' the four Ip_posta boxes.
    ''' </summary>
    Private Sub GetIPAddress(ByVal website As String)

        On Error GoTo Errore
        Dim strHostName As String
        Dim strIPAddress As String
        Dim stringa As String = ""
        Dim conta As Integer = 0
        Dim lunghezza As Integer

        strHostName = System.Net.Dns.GetHostName()
        ' Only the first IPv4 address returned by the lookup is used. If the name does not resolve
        ' to one, the error handler shows a message and the four boxes keep their values.
        strIPAddress = System.Net.Dns.GetHostEntry(website).AddressList.First(Function(a) a.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork).ToString
        lunghezza = Len(strIPAddress)

        For f As Integer = 1 To lunghezza
            If Mid(strIPAddress, f, 1) = "." Then
                conta = conta + 1
                Select Case conta
                    Case 1
                        Ip_posta1.Text = stringa
                        stringa = ""
                    Case 2
                        Ip_posta2.Text = stringa
                        stringa = ""
                    Case 3
                        Ip_posta3.Text = stringa
                        stringa = ""
                    Case Else
                End Select
            Else
                stringa = stringa + Mid(strIPAddress, f, 1)
            End If
            If f = Len(strIPAddress) Then
                Ip_posta4.Text = stringa
            End If
        Next

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

#End Region

#Region "GESTIONE FINESTRE E COMANDI TASTIERA MOUSE"

    Private Sub ParametriSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSW.Click
        'apri form progetto
        Form_info.ShowDialog()
    End Sub

    Private Sub Button_riduci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_riduci.Click

        Me.WindowState = FormWindowState.Minimized

    End Sub

    Private Sub Button_esci_proget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_esci_proget.Click

        Panel_Progetto.Visible = False

    End Sub

    Private Sub Button_File_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_File.Click

        Salva_Progetto_elabora("")

    End Sub

    Private Sub Esci_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esci.MouseEnter

        ' The image is read from the Resources folder under the current working directory each
        ' time, so it depends on the process's current directory.
        Esci.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/EsciR.png")

    End Sub

    Private Sub Esci_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esci.MouseLeave

        Esci.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/EsciN.png")

    End Sub

    Private Sub Button_Sinottico_archivio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Sinottico_archivio.Click

        ' Nodo_selezionato is a shared form field that the sinottico read and the general
        ' read/write commands all use.
        Leggi_dati_sinottico("DATABASE", Nodo_selezionato, 0, "")

    End Sub

    Private Sub Button_Scrivi_generale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Scrivi_generale.Click

        ' Verifica_Connessione receives the action name; the read button below differs only in
        ' that name.
        Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Dati", Nodo_selezionato)

    End Sub

    Private Sub Button_Leggi_generale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Leggi_generale.Click

        Verifica_Connessione("Nodo", "N/Nodo-Leggi-Dati", Nodo_selezionato)

    End Sub

    Private Sub Button_salva_set_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_salva_set.Click

        Salva_set_nodo()

    End Sub

    Private Sub Button_esci_panel_allarm_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Panel_Allarm_room.Visible = False

    End Sub

    Private Sub Button_esci_panel_set_mast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_esci_panel_set_mast.Click

        Panel_set_master.Visible = False

    End Sub

    ''' <summary>
    ''' Fills the peripheral and data combos for the newly chosen node and clears the text boxes
    ''' that depend on it.
    ''' </summary>
    Private Sub Nodo_edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nodo_edit1.SelectedIndexChanged

        On Error GoTo Errore

        Dim nodo_selected As New DatiDataSet.PerifericheDataTable

        Dim bs As New BindingSource

        If Nodo_edit1.SelectedIndex < 0 Then Exit Sub
        ' Col4 of the node item is the key used to query the peripherals present on that node.
        nodo_selected = PerifericheTableAdapter.Periferiche_Presenti_Nodo(Nodo_edit1.SelectedItem.Col4)

        Text_nodo_1.Text = Nodo_edit1.SelectedItem.Col2
        Text_perif_1.Text = ""
        Text_dato_H_1.Text = ""
        Text_dato_L_1.Text = ""
        Button_salva_web.Visible = True
        modifica_etichette_Web = True

        ' The peripheral handler is detached while Prepara_Rotolo_Perif_master_AL refills the
        ' combos, so the refill does not run it, and it is attached again afterwards.
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        Prepara_Rotolo_Perif_master_AL(Nodo_edit1, Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, nodo_selected, bs)
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' Shows the chosen peripheral, clears the data text boxes and refills the high-data combo.
    ''' </summary>
    Private Sub Periferica_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Periferica_Edit1.SelectedIndexChanged

        On Error GoTo Errore
        If Periferica_Edit1.SelectedIndex = -1 Then Exit Sub
        ' The high-data handler is detached during Prepara_Rotolo_Dato_H so that refilling the
        ' combo does not cascade into the low-data refill.
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        Text_perif_1.Text = Periferica_Edit1.SelectedItem.Col3
        Text_dato_H_1.Text = ""
        Text_dato_L_1.Text = ""
        Button_salva_web.Visible = True
        modifica_etichette_Web = True

        Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)

        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    Private Sub Dato_H_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_H_Edit1.SelectedIndexChanged

        On Error GoTo Errore
        Dim perif_selected As New DatiDataSet.PerifericheDataTable
        ' The query runs before the -1 check and reads Nodo_edit1's selected item, so it expects a
        ' node to be selected. It uses Periferiche_Presenti_Nodo_Mappa rather than the query used
        ' by the node handler.
        perif_selected = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(Nodo_edit1.SelectedItem.Col4)
        If Dato_H_Edit1.SelectedIndex = -1 Then Exit Sub
        Text_dato_H_1.Text = Dato_H_Edit1.SelectedItem.Col1
        Text_dato_L_1.Text = ""
        Button_salva_web.Visible = True
        modifica_etichette_Web = True

        ' The low-data handler is detached while Prepara_Rotolo_Dato_L refills its combo.
        RemoveHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged

        Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, perif_selected)

        AddHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged

Fine: Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' The last step of the cascade: it shows the low-data value and marks the labels as modified.
    ''' It fills nothing else.
    ''' </summary>
    Private Sub Dato_L_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_L_Edit1.SelectedIndexChanged

        On Error GoTo Errore
        If Dato_L_Edit1.SelectedIndex = -1 Then Exit Sub
        Text_dato_L_1.Text = Dato_L_Edit1.SelectedItem.Col1
        Button_salva_web.Visible = True
        modifica_etichette_Web = True

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' Col2 of the unit item is shown as the unit and Col1 as its model. The saved node and
    ''' peripheral come from Col4 and Col3 in Salva_Database_etichette.
    ''' </summary>
    Private Sub Ricerca_centrali_sede_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ricerca_centrali_sede.SelectedIndexChanged

        On Error GoTo Errore
        If Ricerca_centrali_sede.SelectedIndex = -1 Then Exit Sub
        Text_centrale.Text = Ricerca_centrali_sede.SelectedItem.Col2
        Text_mod_sic.Text = Ricerca_centrali_sede.SelectedItem.Col1
        Button_salva_web.Visible = True
        modifica_etichette_Web = True

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' Clears every alarm-master column and the associated unit columns in the site row, then saves
    ''' straight away with the same Validate, EndEdit, Update and Fill sequence as
    ''' Salva_Database_etichette.
    ''' </summary>
    Private Sub Button_el_par_all_master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_par_all_master.Click

        On Error GoTo Errore
        Dim posizione As Integer = Master_sede - 1
        ' Esci is disabled at the start and enabled again only after a successful save.
        Esci.Enabled = False

        Text_nodo_1.Text = ""
        ' The backgrounds go back to their normal colours rather than pink, even though the fields
        ' are now empty.
        Text_nodo_1.BackColor = Color.WhiteSmoke
        DatiDataSet.Sedi.Rows(posizione).Item("Nodo_master_AL") = System.DBNull.Value
        Text_perif_1.Text = ""
        Text_perif_1.BackColor = Color.Aquamarine
        DatiDataSet.Sedi.Rows(posizione).Item("Periferica_master_AL") = System.DBNull.Value
        Text_dato_H_1.Text = ""
        Text_dato_H_1.BackColor = Color.Silver
        DatiDataSet.Sedi.Rows(posizione).Item("Dato_H_master_AL") = System.DBNull.Value
        Text_dato_L_1.Text = ""
        DatiDataSet.Sedi.Rows(posizione).Item("Dato_L_master_AL") = System.DBNull.Value

        Text_centrale.Text = ""
        Text_mod_sic.Text = ""
        Text_centrale.BackColor = Color.WhiteSmoke
        Text_mod_sic.BackColor = Color.WhiteSmoke
        DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Nodo") = System.DBNull.Value
        DatiDataSet.Sedi.Rows(posizione).Item("SIC_Abinata_Periferica") = System.DBNull.Value

        Me.Validate()
        Sedi_BindingSource.EndEdit()
        SediTableAdapter.Update(Me.DatiDataSet.Sedi)
        SediTableAdapter.Fill(DatiDataSet.Sedi)
        MessaggioComunicazione("Azzerati Parametri WEB salvati in archivio !", False, True)
        modifica_etichette_Web = False
        ' Counts as a change, so the export panel can be opened afterwards.
        modifica_database = True
        Button_salva_web.Visible = False
        Esci.Enabled = True

Fine: Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub


#End Region

End Class
