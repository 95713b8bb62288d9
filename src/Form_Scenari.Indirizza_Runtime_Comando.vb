' Handles the per-scenario buttons on the scenario form. Each click goes through
' Indirizza_scenari, which reads the scenario index from the focused button's name, restyles the
' old and new selected list buttons, moves Scenari_BindingSource and then dispatches on the
' button-name prefix. The web, badge, password and timer actions edit one row of
' DatiDataSet.Scenari, swap the matching button image, then commit with EndEdit, Validate,
' ScenariTableAdapter.Update and Fill. The shared field Contatore_scenario is both the 0-based row
' index and, plus one, the suffix of the control names, so Indirizza_scenari must set it before
' SalvaDatiRuntime or Timer_Scenario run. MessaggioComunicazione and Timer_messaggio show and
' later hide status text, and Esegui_Comando_scenario sends the current scenario index to a master
' or node device over porta_rs232.
Partial Public Class Form_Scenari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Common entry point for every scenario button click. The tipo argument is the control-name
    ''' prefix, and it both selects the action and is stripped from the name to get the scenario
    ''' number. The nome argument is replaced by Me.ActiveControl, so the index always comes from
    ''' the focused control. Any runtime error shows its description in a message box and leaves the
    ''' sub.
    ''' </summary>
    Public Sub Indirizza_scenari(ByVal nome As Control, ByRef tipo As String)
        On Error GoTo errore

        ' Contatore_scenario still holds the previous selection at this point, so Indice is used
        ' to repaint the old list button before the new index is parsed.
        Dim Indice As Integer = Contatore_scenario

        nome = Me.ActiveControl

        ' The old button goes back to its normal look. A scenario marked "Non in Uso", or one with
        ' no Sede, gets the neutral Gainsboro style.
        If Lista_Scenari.Rows(Indice + 1).Item("Tipo") = "Non in Uso" Or IsDBNull(Lista_Scenari.Rows(Indice + 1).Item("Sede")) Then
            CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).BackColor = Color.Gainsboro
            CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).ForeColor = Color.DarkSlateBlue
        Else
            ' A scenario whose Sede differs from Master_sede gets the same colour for fore and
            ' back, so its caption blends into the button; only matching-site scenarios get the
            ' sky-blue style.
            If Lista_Scenari.Rows(Indice + 1).Item("Sede") <> Master_sede Then
                CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).BackColor = Color.LightGray
                CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).ForeColor = Color.LightGray
            Else
                CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).BackColor = Color.LightSkyBlue
                CType(Me.Controls("Button_lista" & Format(Indice + 1, "")), Button).ForeColor = Color.WhiteSmoke
            End If
        End If


        ' Takes the numeric suffix after the prefix and makes it 0-based. For example, name
        ' "Button_web7" with tipo "Button_web" (10 characters) gives Mid from position 11, length
        ' 1, which is "7"; Val gives 7, so the index is 6.
        Contatore_scenario = Val(Mid(nome.Name, Len(tipo) + 1, Len(nome.Name) - Len(tipo))) - 1

        ' The new selection is shown in green on list button number index+1, whatever kind of
        ' button was clicked, so the highlighted row always matches the action target.
        CType(Me.Controls("Button_lista" & Format(Contatore_scenario + 1, "")), Button).BackColor = Color.Green
        CType(Me.Controls("Button_lista" & Format(Contatore_scenario + 1, "")), Button).ForeColor = Color.White

        ' Moves the bound record to the same 0-based row, so that controls bound to
        ' Scenari_BindingSource show the selected scenario.
        Scenari_BindingSource.Position = Contatore_scenario

        ' Dispatch on the prefix. The web, badge and password buttons toggle a flag, the time
        ' button toggles the runtime timer, and the tipo button runs a connection test chosen by
        ' the device kind held in Serial_temp(1).
        Select Case tipo
            Case "Button_lista"

                Modulo_Azioni()
                Grafica_pan_azioni()

            Case "Button_tipo"

                ' The test runs only when stati_off_line is False. A device kind not listed in
                ' either check does nothing and shows no message.
                If Not stati_off_line Then
                    If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                        Tasto_conn = "Test-Master"
                        Verifica_Connessione("Master", "ScenariTestMaster")
                    End If
                    If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                        Tasto_conn = "Test-Nodo"
                        Verifica_Connessione("Nodo", "ScenariTestNodo")
                    End If
                Else
                    MessaggioComunicazione("Nessun Apparato Selezionato !!! ", True)
                End If

            Case "Button_web"

                Modifica_data_web(Contatore_scenario, "Web")

            Case "Button_time"

                SalvaDatiRuntime("ABILITA", Contatore_scenario)

            Case "Button_Badge"

                Modifica_data_web(Contatore_scenario, "Badge")

            Case "Button_Password"

                Modifica_data_web(Contatore_scenario, "Password")

        End Select

esci:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume esci

    End Sub

    ''' <summary>
    ''' Toggles one Boolean column (Web, Abilita_Badge or Password) on row indice and swaps the
    ''' button image to the on or off picture read from the Resources folder under the current
    ''' directory. Only the Web case has a limit; a refused enable exits before the save, so nothing
    ''' is written.
    ''' </summary>
    Public Sub Modifica_data_web(ByVal indice As Integer, ByVal Richiesta As String)
        Dim RigaCorrente As DataRow
        Dim num_scenari_web As Integer

        On Error GoTo errore

        ' The row is taken by indice, but the button name uses Contatore_scenario + 1; the only
        ' caller in this file passes Contatore_scenario, so both point to the same scenario.
        RigaCorrente = DatiDataSet.Scenari.Rows(indice)

        num_scenari_web = 0

        Select Case Richiesta

            Case "Web"

                ' Stays 0 when the query returns Nothing. The value is counted per scenario Tipo
                ' and per Master_sede.
                If Not IsNothing(ScenariTableAdapter.Max_Numero_Scenari_Web_Tipo(RigaCorrente.Item("Tipo"), Master_sede)) Then
                    num_scenari_web = ScenariTableAdapter.Max_Numero_Scenari_Web_Tipo(RigaCorrente.Item("Tipo"), Master_sede)
                End If

                If RigaCorrente.Item("Web") = False Then

                    ' Enabling is allowed only while the query value is below 5, for example 4 is
                    ' accepted and 5 is refused. Disabling is never limited.
                    If num_scenari_web < 5 Then
                        RigaCorrente.Item("Web") = True
                        CType(Me.Controls("Button_web" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/web.png"))

                    Else
                        MessaggioComunicazione("Hai superato il numero Max di 5 scenari per tipologia di scenario", False)
                        Exit Sub
                    End If
                Else
                    RigaCorrente.Item("Web") = False
                    CType(Me.Controls("Button_web" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/weboff.png"))

                End If

            Case "Badge"

                If RigaCorrente.Item("Abilita_Badge") = False Then
                    RigaCorrente.Item("Abilita_Badge") = True
                    CType(Me.Controls("Button_Badge" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/S-BADGE-ON.png"))

                Else
                    RigaCorrente.Item("Abilita_Badge") = False
                    CType(Me.Controls("Button_Badge" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/S-BADGE-OFF.png"))

                End If

            Case "Password"

                If RigaCorrente.Item("Password") = False Then
                    RigaCorrente.Item("Password") = True
                    CType(Me.Controls("Button_Password" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/KeyAccedi.png"))

                Else
                    RigaCorrente.Item("Password") = False
                    CType(Me.Controls("Button_Password" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/KeyAccedioff.png"))

                End If

        End Select

        ' EndEdit pushes pending binding edits into the row, Update writes the changed rows to the
        ' database, and Fill reloads the table so the form reflects what was stored.
        Scenari_BindingSource.EndEdit()
        Me.Validate()
        ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
        ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)

esci:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume esci
    End Sub

    ''' <summary>
    ''' Handles three requests on the row at Contatore_scenario. ABILITA switches the runtime timer
    ''' on or off, AGGIORNA checks the days and time from the Set1–Set7 and Orario controls and
    ''' stores them, and AZZERA clears them. The indice_scen argument is not read; the row always
    ''' comes from Contatore_scenario.
    ''' </summary>
    Private Sub SalvaDatiRuntime(ByVal Richiesta As String, ByVal indice_scen As Integer)
        Dim RigaCorrente As DataRow
        Dim Settimanale(6) As Boolean
        Dim stringa_temporanea As String
        Dim stringa_temporanea_1 As String
        Dim s1 As Integer
        On Error GoTo errore

        ' Contatore_RUNTIME is set to the current selection before the row is read, so it tracks
        ' the last scenario edited here.
        Contatore_RUNTIME = Contatore_scenario
        RigaCorrente = DatiDataSet.Scenari.Rows(Contatore_RUNTIME)

        Select Case Richiesta


            Case "ABILITA"

                'REALIZZO UNA SCELTA TRA DUE FUNZIONI ABILITA SCENARIO RUN-TIME O SPEGNI SCENARIO RUN-TIME
                If RigaCorrente.Item("Time") = False Then

                    ' The timer cannot be switched on without a stored time; in that case the sub
                    ' exits before the save.
                    If IsDBNull(RigaCorrente.Item("Orario")) Then
                        MessaggioComunicazione("Nessun Orario Selezionato !!!", False)
                        Exit Sub
                    End If

                    ' The timer also needs at least one day flag. With no day set, nothing is
                    ' switched on, but the code still falls through to the save below.
                    If RigaCorrente.Item("Set1") = True Or RigaCorrente.Item("Set2") = True Or RigaCorrente.Item("Set3") = True Or RigaCorrente.Item("Set4") = True Or RigaCorrente.Item("Set5") = True Or RigaCorrente.Item("Set6") = True Or RigaCorrente.Item("Set7") = True Then
                        RigaCorrente.Item("Time") = True
                        Timer_Scenario("ACCENDI")
                    End If

                Else
                    ' Timer_Scenario also sets Time and saves on its own, so on this path the
                    ' table is updated twice.
                    RigaCorrente.Item("Time") = False
                    Timer_Scenario("SPEGNI")

                End If

            Case "AGGIORNA"

                s1 = 0

                ' The runtime limit is checked with this query for Master_sede. The request is
                ' refused only when the value is above 10, so 10 still passes.
                If Not IsNothing(ScenariTableAdapter.Max_Numero_Scenari_RunTime(Master_sede)) Then
                    s1 = ScenariTableAdapter.Max_Numero_Scenari_RunTime(Master_sede)
                End If

                If s1 > 10 Then
                    MessaggioComunicazione("Numero Max 10 scenari RUN-TIME !!!", False)
                    Exit Sub
                Else

                    ' The day flags are copied into the row before the time is checked. If a time
                    ' check below exits, these values stay in the DataSet as unsaved changes.
                    RigaCorrente.Item("Set1") = Set1.Checked
                    RigaCorrente.Item("Set2") = Set2.Checked
                    RigaCorrente.Item("Set3") = Set3.Checked
                    RigaCorrente.Item("Set4") = Set4.Checked
                    RigaCorrente.Item("Set5") = Set5.Checked
                    RigaCorrente.Item("Set6") = Set6.Checked
                    RigaCorrente.Item("Set7") = Set7.Checked

                    ' Text equal to two spaces and a colon is treated as no time entered.
                    If Orario.Text = "  :" Then
                        MessaggioComunicazione("Seleziona Orario !!!", False)
                        stringa_temporanea_1 = ("--:--")
                        Exit Sub
                    End If

                    ' Mid returns an empty string when the position is past the end of the text.
                    ' These checks therefore catch text too short to hold both hour digits
                    ' (positions 1–2) and both minute digits (positions 4–5).
                    If Mid(Orario.Text, 1, 1) = "" Or Mid(Orario.Text, 2, 1) = "" Then
                        MessaggioComunicazione("Seleziona Ora !!!", False)
                        stringa_temporanea_1 = ("--:--")
                        Exit Sub
                    End If

                    If Mid(Orario.Text, 4, 1) = "" Or Mid(Orario.Text, 5, 1) = "" Then
                        MessaggioComunicazione("Seleziona Minuti !!!", False)
                        stringa_temporanea_1 = ("--:--")
                        Exit Sub
                    End If

                    ' Minutes must be a quarter hour. For example, "08:30" passes and "08:20" is
                    ' refused.
                    If Mid(Orario.Text, 4, 2) <> "00" And Mid(Orario.Text, 4, 2) <> "15" And Mid(Orario.Text, 4, 2) <> "30" And Mid(Orario.Text, 4, 2) <> "45" Then
                        MessaggioComunicazione("Seleziona Minuti a passi di 15 min !!!", False)
                        stringa_temporanea_1 = ("--:--")
                        Exit Sub
                    End If

                    ' Convert.ToDateTime parses the text with the current culture; a string it
                    ' cannot parse raises an error that goes to the error handler.
                    RigaCorrente.Item("Orario") = Convert.ToDateTime(Orario.Text)

                    ' The label shows HH:mm, three spaces, and then one three-character cell per
                    ' day. For example, 08:30 with Set1 and Set5 checked gives "08:30    L  -  -
                    ' -  V  -  - ". Set2 and Set3 both show M.
                    stringa_temporanea_1 = Format(Convert.ToDateTime(Orario.Text), "HH':'mm")
                    stringa_temporanea = ""

                    Settimanale(0) = Set1.Checked
                    Settimanale(1) = Set2.Checked
                    Settimanale(2) = Set3.Checked
                    Settimanale(3) = Set4.Checked
                    Settimanale(4) = Set5.Checked
                    Settimanale(5) = Set6.Checked
                    Settimanale(6) = Set7.Checked

                    For M = 0 To 6

                        If Settimanale(M) = True Then

                            Select Case M

                                Case 0

                                    stringa_temporanea = (stringa_temporanea & " L ")

                                Case 1

                                    stringa_temporanea = (stringa_temporanea & " M ")

                                Case 2

                                    stringa_temporanea = (stringa_temporanea & " M ")

                                Case 3

                                    stringa_temporanea = (stringa_temporanea & " G ")

                                Case 4

                                    stringa_temporanea = (stringa_temporanea & " V ")

                                Case 5

                                    stringa_temporanea = (stringa_temporanea & " S ")

                                Case 6

                                    stringa_temporanea = (stringa_temporanea & " D ")

                            End Select
                        Else

                            stringa_temporanea = (stringa_temporanea & " - ")

                        End If
                    Next
                    ' The label suffix is Contatore_scenario + 1, the same 1-based numbering as
                    ' the buttons.
                    CType(Me.Controls("Label_data_Etichetta" & Format(Contatore_scenario + 1, "")), Label).Text = stringa_temporanea_1 & "   " & stringa_temporanea
                    MessaggioComunicazione("Orario Aggiornato !!!", False)

                End If
            Case "AZZERA"

                'AZZERA LE SELEZIONE DEGLI OROLOGI
                RemoveHandler Set1.CheckedChanged, AddressOf Set1_CheckedChanged
                ' The CheckedChanged and TextChanged handlers are detached while the controls are
                ' reset, so that setting Checked and Text here does not run them. They are
                ' attached again straight after.
                RemoveHandler Set2.CheckedChanged, AddressOf Set2_CheckedChanged
                RemoveHandler Set3.CheckedChanged, AddressOf Set3_CheckedChanged
                RemoveHandler Set4.CheckedChanged, AddressOf Set4_CheckedChanged
                RemoveHandler Set5.CheckedChanged, AddressOf Set5_CheckedChanged
                RemoveHandler Set6.CheckedChanged, AddressOf Set6_CheckedChanged
                RemoveHandler Set7.CheckedChanged, AddressOf Set7_CheckedChanged

                RemoveHandler Orario.TextChanged, AddressOf Orario_TextChanged

                Set1.Checked = False
                Set2.Checked = False
                Set3.Checked = False
                Set4.Checked = False
                Set5.Checked = False
                Set6.Checked = False
                Set7.Checked = False
                Orario.Text = "--:--"

                AddHandler Set1.CheckedChanged, AddressOf Set1_CheckedChanged
                AddHandler Set2.CheckedChanged, AddressOf Set2_CheckedChanged
                AddHandler Set3.CheckedChanged, AddressOf Set3_CheckedChanged
                AddHandler Set4.CheckedChanged, AddressOf Set4_CheckedChanged
                AddHandler Set5.CheckedChanged, AddressOf Set5_CheckedChanged
                AddHandler Set6.CheckedChanged, AddressOf Set6_CheckedChanged
                AddHandler Set7.CheckedChanged, AddressOf Set7_CheckedChanged

                AddHandler Orario.TextChanged, AddressOf Orario_TextChanged
                'AZZERA I DATI NEL DATABASE
                RigaCorrente.Item("Time") = False
                ' Time is cleared directly here, not through Timer_Scenario, so this branch leaves
                ' the clock button image and the label colour as they were.
                RigaCorrente.Item("Set1") = False
                RigaCorrente.Item("Set2") = False
                RigaCorrente.Item("Set3") = False
                RigaCorrente.Item("Set4") = False
                RigaCorrente.Item("Set5") = False
                RigaCorrente.Item("Set6") = False
                RigaCorrente.Item("Set7") = False
                RigaCorrente.Item("Orario") = System.DBNull.Value

                ' With every day cleared, the loop below only adds " - " cells, so the label
                ' becomes "--:--" followed by seven dashes.
                stringa_temporanea_1 = ("--:--")
                stringa_temporanea = ""
                Settimanale(0) = False
                Settimanale(1) = False
                Settimanale(2) = False
                Settimanale(3) = False
                Settimanale(4) = False
                Settimanale(5) = False
                Settimanale(6) = False
                For M = 0 To 6
                    If Settimanale(M) = True Then
                        Select Case M
                            Case 0
                                stringa_temporanea = (stringa_temporanea & " L ")
                            Case 1
                                stringa_temporanea = (stringa_temporanea & " M ")
                            Case 2
                                stringa_temporanea = (stringa_temporanea & " M ")
                            Case 3
                                stringa_temporanea = (stringa_temporanea & " G ")
                            Case 4
                                stringa_temporanea = (stringa_temporanea & " V ")
                            Case 5
                                stringa_temporanea = (stringa_temporanea & " S ")
                            Case 6
                                stringa_temporanea = (stringa_temporanea & " D ")
                        End Select
                    Else
                        stringa_temporanea = (stringa_temporanea & " - ")
                    End If
                Next

                CType(Me.Controls("Label_data_Etichetta" & Format(Contatore_scenario + 1, "")), Label).Text = stringa_temporanea_1 & "   " & stringa_temporanea
                MessaggioComunicazione("Orario Azzerato !!!", False)
        End Select

        ' The save is reached by every path that did not exit early. modifica_database = True is
        ' set only after Update and Fill have run without error.
        Scenari_BindingSource.EndEdit()
        Me.Validate()
        ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
        ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)
        modifica_database = True

esci:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume esci
    End Sub

    ''' <summary>
    ''' Sets the Time flag on the current row and shows its state on screen. ACCENDI gives a red
    ''' schedule label and the orologio image, and SPEGNI gives a grey label with a transparent
    ''' background and the orologiooff image. The change is then saved at once.
    ''' </summary>
    Private Sub Timer_Scenario(ByVal Richiesta As String)
        Dim RigaCorrente As DataRow

        On Error GoTo errore

        RigaCorrente = DatiDataSet.Scenari.Rows(Contatore_scenario)

        Select Case Richiesta

            Case "ACCENDI"

                RigaCorrente = DatiDataSet.Scenari.Rows(Contatore_scenario)

                RigaCorrente.Item("Time") = True
                CType(Me.Controls("Label_data_Etichetta" & Format(Contatore_scenario + 1, "")), Label).ForeColor = Color.Red
                CType(Me.Controls("Button_time" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/orologio.jpg"))

            Case "SPEGNI"

                RigaCorrente.Item("Time") = False
                CType(Me.Controls("Label_data_Etichetta" & Format(Contatore_scenario + 1, "")), Label).ForeColor = Color.Gray
                CType(Me.Controls("Label_data_Etichetta" & Format(Contatore_scenario + 1, "")), Label).BackColor = Color.Transparent
                CType(Me.Controls("Button_time" & Format(Contatore_scenario + 1, "")), Button).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & ("/Resources/orologiooff.jpg"))

        End Select

        ' Saves immediately and sets modifica_database, so callers such as SalvaDatiRuntime find
        ' the change already saved.
        Scenari_BindingSource.EndEdit()
        Me.Validate()
        ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
        ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)
        modifica_database = True

esci:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume esci
    End Sub

    ''' <summary>
    ''' Shows a status message with an error or info icon. Leaving timer at its default True starts
    ''' Timer_messaggio, so the message is hidden on the next tick; passing False keeps it on screen
    ''' until something else hides it.
    ''' </summary>
    Public Sub MessaggioComunicazione(ByVal Testo As String, ByVal Errore As Boolean, Optional ByVal timer As Boolean = True)

        'Messaggio di comunicazione da utilizzare per tutto il programma e presente nelle voci Titolo

        If Errore = True Then
            Immag_messaggio.Image = My.Resources._Error
        Else
            Immag_messaggio.Image = My.Resources.Messaggio
        End If

        Messaggio.Text = Testo
        Immag_messaggio.Visible = True
        Messaggio.Visible = True
        Timer_messaggio.Enabled = timer

    End Sub

    ''' <summary>
    ''' A one-shot hide: the timer turns itself off after clearing the message, so each
    ''' MessaggioComunicazione call shows the text for only one interval.
    ''' </summary>
    Private Sub Timer_messaggio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_messaggio.Tick

        On Error GoTo errore

        Immag_messaggio.Visible = False
        Messaggio.Visible = False
        Timer_messaggio.Enabled = False

esci:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume esci

    End Sub
    ''' <summary>
    ''' Sends the current scenario index to the device. MASTER first sends a single zero byte,
    ''' checks the reply, then sends a 5-byte frame. NODO checks for the selected node, then sends
    ''' an 11-byte frame with an XOR checksum. Each branch waits for an answer through
    ''' presenza_rs232, and every outcome ends at chiudi.
    ''' </summary>
    Private Sub Esegui_Comando_scenario(ByVal Richiesta As String)

        Dim buffer_tx(100) As Byte
        Dim pariopari As Integer

        On Error GoTo errore

        Select Case Richiesta

            Case "MASTER"

                ' The port is opened only if needed, and it is closed again at chiudi, so it is
                ' never left open after this call.
                If porta_rs232.IsOpen = False Then
                    porta_rs232.Open()
                End If

                porta_rs232.DiscardInBuffer()

                ' A single zero byte is sent after clearing the input buffer. The reply read by
                ' presenza_rs232 must then hold 250 and 3 in Var_instring(0) and Var_instring(1),
                ' or the command is not sent.
                buffer_tx(0) = 0

                porta_rs232.Write(buffer_tx, 0, 1)

                If presenza_rs232(3, 10) = 0 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True)
                    GoTo chiudi
                End If

                'CONTROLLA VARIABILI RICEVUTE
                If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True)
                    GoTo chiudi
                End If

                ' The 255 fill covers the whole buffer, but only the first 5 bytes are written
                ' below.
                For N = 0 To 100
                    buffer_tx(N) = 255
                Next

                'invio ATTIVA TASTO
                buffer_tx(0) = 253
                ' The second byte equals the number of bytes written (5 here, 11 in the node
                ' frame). The fifth byte carries the 0-based Contatore_scenario.
                buffer_tx(1) = 5
                buffer_tx(2) = 250
                buffer_tx(3) = 150
                buffer_tx(4) = Contatore_scenario
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(buffer_tx, 0, 5)

                '-----------------------------------------------------------------------------

                'attende la ricezione della conferma tasto attivo
                If presenza_rs232(3, 10) = 0 Then
                    MessaggioComunicazione("Connessione interrotta! Riprovare", True)
                    GoTo chiudi
                End If

                MessaggioComunicazione("Comando inviato con successo !", False)


            Case "NODO"

                ' The node branch does not clear the input buffer or send a zero byte before the
                ' presence check; it relies on presenza_rs232_nodo for the selected node.
                If porta_rs232.IsOpen = False Then
                    porta_rs232.Open()
                End If

                ' The reply must echo Nodo_selezionato in Var_instring(0) and hold 4 in
                ' Var_instring(1).
                If presenza_rs232_nodo(Nodo_selezionato) = 0 Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True)
                    GoTo chiudi
                End If

                'CONTROLLA VARIABILI RICEVUTE
                If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True)
                    GoTo chiudi
                End If

                pariopari = 0

                'invia comando ON
                buffer_tx(0) = Nodo_selezionato
                ' Bytes 0–9 hold the node number, the length 11, the fixed command bytes, the
                ' scenario index in byte 6, then 1, 255 and 255. Byte 10 is filled by the checksum
                ' below.
                buffer_tx(1) = 11

                buffer_tx(2) = 180 'nodo esegui comando
                buffer_tx(3) = 0

                buffer_tx(4) = 0
                buffer_tx(5) = 0

                buffer_tx(6) = Contatore_scenario
                'char reserved[2];//bit6=1 inviato da seriale collegata al pc, bit7=0 nessuna conferma se arrivato a destinazione atteso
                'unsigned char accendi_reale;//per ripristino ultimo stato led
                buffer_tx(7) = 1
                buffer_tx(8) = 255
                buffer_tx(9) = 255

                'pari o dispari dati inviati
                For S = 0 To 9
                    ' The checksum is the XOR of bytes 0–9, so it always fits in a byte. For
                    ' example, node 2 and scenario 3 give 2 xor 11 xor 180 xor 3 xor 1 xor 255 xor
                    ' 255, which is 191.
                    pariopari = pariopari Xor buffer_tx(S)
                Next

                'checksum
                buffer_tx(10) = pariopari
                ' The input buffer is cleared just before writing, so presenza_rs232 sees only the
                ' reply to this frame.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(buffer_tx, 0, 11)

                '-----------------------------------------------------------------------------
                'attende la ricezione della conferma
                If presenza_rs232(3, 5) = 0 Then
                    MessaggioComunicazione("Connessione interrotta! Riprovare", True)
                    GoTo chiudi
                End If

                MessaggioComunicazione("Comando inviato con successo !", False)

        End Select

' Reached by every path: success falls through after the Select, failures jump here, and errors
' resume here. This keeps the port close in one place.
chiudi:

        If porta_rs232.IsOpen = True Then
            porta_rs232.Close()
        End If

        Exit Sub

' Errors resume at chiudi, not at a plain exit, so the port is still closed after an exception.
errore:
        MsgBox(Err.Description)
        Resume chiudi

    End Sub

    ''' <summary>
    ''' Declared without a Handles clause, so it runs only when attached with AddHandler. Like the
    ''' other click handlers, it passes the focused control rather than sender.
    ''' </summary>
    Private Sub Button_time_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_time"
        Indirizza_scenari(CompX, componente)

    End Sub

    Private Sub Button_tipo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_tipo"
        Indirizza_scenari(CompX, componente)

    End Sub

    Private Sub Button_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_web"
        Indirizza_scenari(CompX, componente)

    End Sub

    Private Sub Button_password_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_Password"
        Indirizza_scenari(CompX, componente)

    End Sub

    Private Sub Button_badge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_Badge"
        Indirizza_scenari(CompX, componente)

    End Sub

    ''' <summary>
    ''' After dispatch, the list button's name is kept in Button_nome.
    ''' </summary>
    Private Sub Button_lista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim CompX As Control = Me.ActiveControl
        Dim componente As String = "Button_lista"
        Indirizza_scenari(CompX, componente)

        Button_nome = CompX.Name

    End Sub

End Class
