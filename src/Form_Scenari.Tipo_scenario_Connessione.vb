' Drives the scenario form's type selector, its master/node connection tests over a serial port,
' and the buttons that save or reset scenario data. A test button calls Verifica_Connessione,
' which checks the device type in Serial_temp and calls Connetti to open the port or to reset the
' selection. If no device is chosen yet, it shows the seriale_setup port list instead. Picking an
' entry there fills Serial_temp and calls Verifica_Connessione again as "Scanner". The state all
' of these share is stati_off_line, Serial_temp (0 holds the port, 1 the device type),
' Scan_Porte_RS232, Tasto_conn and the Modifica/Modifica_scen flags that Chiudi_scenari_Click
' reads to decide what to save.
Imports System.IO

Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index 0 deactivates the scenario after a Yes/No confirmation. Indexes 1 to 5 only swap the
    ''' type icon and show the save button, leaving the actual save to ButtonSalva_scenario or to
    ''' closing the form.
    ''' </summary>
    Private Sub ComboBox_tipo_scenario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_tipo_scenario.SelectedIndexChanged
        On Error GoTo Errore
        ' The current image is kept so it can be disposed once a new one has replaced it,
        ' releasing the bitmap loaded by Image.FromFile.
        Dim vecchia_immagine As Image = Imag_tipo_scen.BackgroundImage
        Select Case ComboBox_tipo_scenario.SelectedIndex
            Case 0
                Dim messaggio As String
                Dim titolo As Integer
                Dim risposta As MsgBoxResult
                messaggio = "ATTENZIONE !!!! Disattivazione scenario cancellazione di tutti i parametri. VUOI Continuare ?"
                ' The summed flags give a Yes/No question box whose default button is No, so
                ' pressing Enter cancels the deactivation.
                titolo = MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo
                risposta = MsgBox(messaggio, titolo, "Decidi")
                Select Case risposta
                    Case MsgBoxResult.No
                        MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                    Case MsgBoxResult.Yes
                        Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
                        ' The icon is changed before the deactivation is saved, so the form shows
                        ' the neutral icon once the parameters are wiped.
                        Salva_Elimina_Scenario("DisattivaSalvaScenari")
                End Select
            Case 1
                Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                ButtonSalva_scenario.Visible = True
            Case 2
                Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                ButtonSalva_scenario.Visible = True
            Case 3
                Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
                ButtonSalva_scenario.Visible = True
            Case 4
                Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")
                ButtonSalva_scenario.Visible = True
            Case 5
                Imag_tipo_scen.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                ButtonSalva_scenario.Visible = True
        End Select
        ' This is set for every index, including index 0 whichever answer was given, so closing
        ' the form will call Salva_Elimina_Scenario("SalvaScenari").
        Modifica_scen = True
GoTo fine
Errore:
        MsgBox(Err.Description)
Resume fine
fine:
        ' This runs on both the normal and the error path. When no new image was loaded (index 0
        ' answered No, an unlisted index, or a failed load), the old image is still in use and is
        ' left alone.
        If vecchia_immagine IsNot Nothing AndAlso vecchia_immagine IsNot Imag_tipo_scen.BackgroundImage Then vecchia_immagine.Dispose()
    End Sub
    Private Sub Button_com_Click(sender As Object, e As EventArgs) Handles Button_com.Click
        Prepara_Rotolo_Seriali(seriale_setup, True)
    End Sub
    Private Sub Button_test_master_Click(sender As Object, e As EventArgs) Handles Button_test_master.Click
        Verifica_Connessione("Master", "ScenariTestMaster")
    End Sub
    Private Sub Button_test_nodo_Click(sender As Object, e As EventArgs) Handles Button_test_nodo.Click
        Verifica_Connessione("Nodo", "ScenariTestNodo")
    End Sub
    ''' <summary>
    ''' Richiesta is "Master" or "Nodo" from the test buttons, or "Scanner" from the port list. For
    ''' buttons, tipo is "ScenariTestMaster"/"ScenariTestNodo". For the scanner it is the plain kind
    ''' "Master"/"Nodo".
    ''' </summary>
    Private Sub Verifica_Connessione(Richiesta As String, tipo As String)
        On Error GoTo Errore
        ' Offline with no port chosen: the port list is filled if it is empty. Connetti then runs
        ' in scan mode (ONOFF False, Rotolo True), which shows the list and stores "Scan porta
        ' Master" or "Scan porta Nodo" for the list's selection handler.
        If stati_off_line = True And Serial_temp(0) = "" Then
            MessaggioComunicazione("Nessun Apparato Selezionato !!! ", True, True)
            If seriale_setup.Items.Count <= 0 Then Prepara_Rotolo_Seriali(seriale_setup, False)
            Connetti("Scan porta " & Richiesta, False, True)
            GoTo fine
        End If
        Select Case Richiesta
            Case "Master"
                ' The chosen device must be a master variant. When offline, Connetti opens the
                ' port, and Tasto_conn records which test is active.
                If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                    If stati_off_line = True Then Connetti("", True, False)
                    Tasto_conn = "Test-Master"
                Else
                    ' Wrong device kind: Connetti with an empty request shows the incompatibility
                    ' message, hides the list, and clears Serial_temp when offline, so the next
                    ' click starts a fresh scan.
                    Connetti("", False, False)
                    GoTo fine
                End If
            Case "Nodo"
                If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                    If stati_off_line = True Then Connetti("", True, False)
                    Tasto_conn = "Test-Nodo"
                Else
                    Connetti("", False, False)
                    GoTo fine
                End If
            ' Reached only from seriale_setup_SelectedIndexChanged. Here tipo, not Richiesta,
            ' carries the device kind the user was scanning for.
            Case "Scanner"
                Select Case tipo
                    Case "Nodo"
                        If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                            If stati_off_line = True Then Connetti("", True, False)
                            Tasto_conn = "Test-Nodo"
                        Else
                            Connetti("", False, False)
                            GoTo fine
                        End If
                    Case "Master"
                        If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                            If stati_off_line = True Then Connetti("", True, False)
                            Tasto_conn = "Test-Master"
                        Else
                            Connetti("", False, False)
                            GoTo fine
                        End If
                End Select
        End Select
        ' A command is sent only when already online and only for the button values of tipo.
        ' Scanner calls pass "Master"/"Nodo", which match neither test.
        If stati_off_line = False Then
            If tipo = "ScenariTestMaster" Then Esegui_Comando_scenario("MASTER")
            If tipo = "ScenariTestNodo" Then Esegui_Comando_scenario("NODO")
        End If
GoTo fine
Errore:
        MsgBox(Err.Description)
Resume fine
fine:
    End Sub
    ''' <summary>
    ''' With ONOFF True it prepares the connected view. With ONOFF False it stores Richiesta as the
    ''' scan mode and resets the device choice. Rotolo decides whether the port list and its button
    ''' stay visible.
    ''' </summary>
    Private Sub Connetti(Richiesta As String, ONOFF As Boolean, Rotolo As Boolean)
        On Error GoTo Errore
        ' Nothing here changes stati_off_line. The port opens only when the form is offline and a
        ' port name is known.
        If ONOFF = True Then
            If stati_off_line = True Then
                ' The port is opened at a fixed 38400 baud.
                If Serial_temp(0) <> "" Then init_com(Serial_temp(0), 38400)
                Button_com.Visible = Rotolo
                seriale_setup.Visible = Rotolo
                Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/connessione.gif")
                Button_test_master.Enabled = False
                Button_test_nodo.Enabled = False
                ' The highlighted test button and the label follow the device type. A node also
                ' shows Nodo_selezionato next to its type.
                If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                    Button_test_nodo.BackColor = Color.Teal
                    Button_test_master.BackColor = Color.Silver
                    Label_ID_nodo.Text = Serial_temp(1) & " - " & Nodo_selezionato
                End If
                If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                    Button_test_nodo.BackColor = Color.Silver
                    Button_test_master.BackColor = Color.CornflowerBlue
                    Label_ID_nodo.Text = Serial_temp(1)
                End If
            End If
        Else
            ' The warning appears only when a port had been chosen. The scan request from
            ' Verifica_Connessione arrives with Serial_temp(0) empty, so it shows no warning.
            If Serial_temp(0) <> "" Then MessaggioComunicazione("Apparato non compatibile !!!! ", True, True)
            ' An empty string here makes seriale_setup_SelectedIndexChanged ignore selections
            ' until a new scan is requested.
            Scan_Porte_RS232 = Richiesta
            Button_com.Visible = Rotolo
            seriale_setup.Visible = Rotolo
            If stati_off_line = True Then
                Serial_temp(0) = ""
                Serial_temp(1) = ""
            End If
        End If
GoTo fine
Errore:
        MsgBox(Err.Description)
Resume fine
fine:
    End Sub
    Private Sub Chiudi_scenari_Click(sender As Object, e As EventArgs) Handles Chiudi_scenari.Click
        GroupBox_Inserisci_Azioni.Visible = False
        ' Pending action edits are saved first, then scenario edits. Each is saved only if its
        ' flag was set.
        If Modifica = True Then Salva_Elimina_Azione()
        If Modifica_scen = True Then Salva_Elimina_Scenario("SalvaScenari")
    End Sub
    Private Sub Button_invia_data_Click(sender As Object, e As EventArgs) Handles Button_invia_data.Click
        SalvaDatiRuntime("AGGIORNA", Contatore_scenario)
    End Sub
    ''' <summary>
    ''' Each day checkbox and the time box only reveal the send button. Nothing is sent until it is
    ''' clicked.
    ''' </summary>
    Private Sub Set1_CheckedChanged(sender As Object, e As EventArgs) Handles Set1.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set2_CheckedChanged(sender As Object, e As EventArgs) Handles Set2.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set3_CheckedChanged(sender As Object, e As EventArgs) Handles Set3.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set4_CheckedChanged(sender As Object, e As EventArgs) Handles Set4.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set5_CheckedChanged(sender As Object, e As EventArgs) Handles Set5.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set6_CheckedChanged(sender As Object, e As EventArgs) Handles Set6.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Set7_CheckedChanged(sender As Object, e As EventArgs) Handles Set7.CheckedChanged
        Button_invia_data.Visible = True
    End Sub
    Private Sub Orario_TextChanged(sender As Object, e As EventArgs) Handles Orario.TextChanged
        ' Text set before the control has a window handle, as while the form is being built, does
        ' not reveal the send button.
        If Orario.IsHandleCreated Then Button_invia_data.Visible = True
    End Sub
    Private Sub Immagine_nodo_Click(sender As Object, e As EventArgs) Handles Immagine_nodo.Click
        On Error GoTo Errore
        ' Clicking the connection image while online disconnects. It closes the port and returns
        ' every shared connection field and both test buttons to their offline defaults.
        If stati_off_line = False Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
            Label_ID_nodo.Text = "---"
            Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/connessioneoff.gif")
            Button_com.Visible = False
            seriale_setup.Visible = False
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            Tasto_conn = ""
            stati_off_line = True
            Button_test_master.Enabled = True
            Button_test_nodo.Enabled = True
            Button_test_nodo.BackColor = Color.Teal
            Button_test_master.BackColor = Color.CornflowerBlue
        End If
GoTo fine
Errore:
        MsgBox(Err.Description)
Resume fine
fine:
    End Sub
    Private Sub seriale_setup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles seriale_setup.SelectedIndexChanged
        On Error GoTo Errore
        ' The handler is detached while it runs, so list changes made during the connection check
        ' cannot re-enter it.
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf Me.seriale_setup_SelectedIndexChanged
        Select Case Scan_Porte_RS232
            Case "Scan porta Master"
                If seriale_setup.SelectedIndex <> -1 Then
                    ' Items read "PORT - TYPE". For "COM3 - Nodo Usb" the dash is at 6, so the
                    ' port is Mid(1, 4) = "COM3" and the type starts at 8 = "Nodo Usb". An item
                    ' with no dash makes the length negative, which raises an error handled below.
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                    ' An entry with nothing after the dash is treated as a generic device of the
                    ' kind being scanned, so it passes the type check in Verifica_Connessione.
                    If Scan_Porte_RS232 = "Scan porta Master" And Serial_temp(1) = "" Then Serial_temp(1) = "Master Generico"
                    Verifica_Connessione("Scanner", "Master")
                End If
            Case "Scan porta Nodo"
                If seriale_setup.SelectedIndex <> -1 Then
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                    If Scan_Porte_RS232 = "Scan porta Nodo" And Serial_temp(1) = "" Then Serial_temp(1) = "Nodo Generico"
                    Verifica_Connessione("Scanner", "Nodo")
                End If
        End Select
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf Me.seriale_setup_SelectedIndexChanged
GoTo fine
Errore:
        MsgBox(Err.Description)
        ' The handler is reattached on the error path too, because Resume fine skips the
        ' AddHandler above.
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf Me.seriale_setup_SelectedIndexChanged
Resume fine
fine:
    End Sub
    Private Sub ButtonSalva_scenario_Click(sender As Object, e As EventArgs) Handles ButtonSalva_scenario.Click
        Salva_Elimina_Scenario("SalvaScenari")
    End Sub
    Private Sub Button_delete_time_Click(sender As Object, e As EventArgs) Handles Button_delete_time.Click
        SalvaDatiRuntime("AZZERA", Contatore_scenario)
    End Sub
    Private Sub Modifica_Elim_Azione_Click(sender As Object, e As EventArgs) Handles Modifica_Elim_Azione.Click
        Modulo_Azioni_Modifica()
    End Sub
    Private Sub ParametriSW_Click(sender As Object, e As EventArgs) Handles ParametriSW.Click
        Form_info.ShowDialog()
    End Sub
    Private Sub Button_riduci_Click(sender As Object, e As EventArgs) Handles Button_riduci.Click
        WindowState = FormWindowState.Minimized
    End Sub
    Private Sub Scegli_sedi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Scegli_sedi.SelectedIndexChanged
        RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        ' Each item exposes Col1 (the address copied into TextBox_sede) and Col2 (its status). An
        ' item marked "Non Use" hides the save button instead.
        If Scegli_sedi.SelectedItem.Col2 <> "Non Use" Then
            TextBox_sede.Text = Scegli_sedi.SelectedItem.Col1
            ButtonSalva_scenario.Visible = True
        Else
            ButtonSalva_scenario.Visible = False
            MessaggioComunicazione("Indirizzo Sede non Abilitato !!", True, True)
        End If
        ' The handler is detached during the update and reattached here.
        AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
    End Sub
End Class
