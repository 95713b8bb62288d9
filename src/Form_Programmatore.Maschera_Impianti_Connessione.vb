' Manages the list of installations (Impianti) and the serial link to a programmer device, on a
' borderless form that the mouse drags around. Load fills the table adapters, resets shared state
' and binds the Ricerca_impianti combo to the Impianti table. Picking an entry runs
' Caricamento_Maschera, which copies that row into the text boxes. The Modifica and Nuovo buttons
' set Salvataggio and unlock the fields through Abilitazione, and Salva writes to the database
' based on that mode, rebinds the combo and resets the mode. On the connection side, picking an
' item in seriale_setup fills Serial_temp, Verifica_Connessione checks the device name, and
' Connetti or Chiudi_Connessioni switch the state that stati_off_line and the node icon show.
Imports System.IO
Imports MTGCComboBox

Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    Private Shared Sub ChangeProgBarColor(ByVal ProgressBar_name As ProgressBar, ByVal ProgressBar_Color As ProgressBarColor)
        ' Sends the chosen color value to the bar's window handle as the first message parameter;
        ' the second parameter is always zero.
        SendMessage(ProgressBar_name.Handle, &H410, ProgressBar_Color, 0&)
    End Sub


    Private Sub Form_Menu_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        On Error GoTo err_
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Stores the negative click position inside the form, so adding it to the screen
            ' cursor position in MouseMove gives the form's top-left corner. Example: a click at
            ' (30,10) with the cursor later at screen (500,300) moves the form to (470,290).
            mouseOffset = New Point(-e.X, -e.Y)
            isMouseDown = True
        End If
fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Form_Menu_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error GoTo err_
        If (isMouseDown) Then
            ' MousePosition is in screen coordinates, unlike e.X/e.Y, which is why the offset from
            ' MouseDown is applied to it.
            Dim mousePos As Point = System.Windows.Forms.Control.MousePosition
            mousePos.Offset(mouseOffset.X, mouseOffset.Y)
            Me.Location = mousePos
        End If
fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Form_Menu_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error GoTo err_
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ' Only a left-button release ends the drag, matching the left-button check in
            ' MouseDown.
            isMouseDown = False
        End If
fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    '***************************************************************************
    ' Caricamento Maschera
    '***************************************************************************
    Private Sub Form_Programmatore_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo err_
        ' Stays 0 when plants exist and becomes -1 for an empty list. It is used both as the
        ' combo's SelectedIndex and as the index passed to Caricamento_Maschera, which returns
        ' early on -1.
        Dim Errore As Integer = 0

        ' Programmatore servizio
        Me.ServizioTableAdapter.Fill(Me.DataSet1.Servizio)

        ' Carica dati nella tabella Impianti
        Me.ImpiantiTableAdapter.Fill(Me.DatiDataSet.Impianti)


        ' All eleven ApplicazioneB/ApplicazioneT fields are zeroed each time the form loads.
        ApplicazioneB_1 = 0
        ApplicazioneB_2 = 0
        ApplicazioneB_3 = 0
        ApplicazioneB_4 = 0
        ApplicazioneB_5 = 0
        ApplicazioneT_1 = 0
        ApplicazioneT_2 = 0
        ApplicazioneT_3 = 0
        ApplicazioneT_4 = 0
        ApplicazioneT_5 = 0
        ApplicazioneT_6 = 0

        Testo_Codice.Text = ""
        Label_ID_nodo.Text = "---"
        ' The path is built from the current working directory, not the executable's folder. If
        ' the file is missing, the error jumps to err_ and the rest of the load is skipped.
        Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")
        ' Slot 0 holds the serial port name and slot 1 the device name, both parsed from the
        ' seriale_setup item. Empty slots mean no device is selected.
        Serial_temp(0) = ""
        Serial_temp(1) = ""
        ' True marks the offline state; Connetti only opens a port while it is True, and
        ' Chiudi_Connessioni only acts while it is False.
        stati_off_line = True
        Button_com.Visible = False
        seriale_setup.Visible = False
        Stop_prog.Visible = False


        Label_pwb.Visible = False
        TextBox_pwb.Visible = False
        Label_pwt.Visible = False
        TextBox_pwt.Visible = False
        ButtonAzzeraTel.Visible = False
        ButtonAzzeraBadge.Visible = False

        ' Impostazione ComboBox
        Dim dt As DataTable
        ' This is a fresh query, separate from DatiDataSet.Impianti. Combo indices are later used
        ' as row positions in another GetData result, so both queries must return rows in the same
        ' order.
        dt = Me.ImpiantiTableAdapter.GetData
        ' Imposta se lista ricerca impianti vuota
        If Me.Impianti_BindingSource.Count = 0 Or dt.Rows.Count = 0 Then
            Errore = -1
            MessaggioComunicazione("Lista impianti associati vuota associa un Nuovo impianto !!!", False, False)
        End If
        ' The handler is detached so that clearing and rebinding the combo does not run
        ' Caricamento_Maschera mid-setup; the load calls it explicitly afterwards instead.
        RemoveHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged
        DirectCast(Me.Ricerca_impianti, ComboBox).Text = ""
        DirectCast(Me.Ricerca_impianti, ComboBox).Items.Clear()
        Me.Ricerca_impianti.LoadingType = CaricamentoCombo.Automatico_con_Query_senza_Add
        Me.Ricerca_impianti.SourceDataString = New String() {"Impianto", "Localita", "ID_Impianti"}

        Me.Ricerca_impianti.SourceDataTable = dt


        ' 0 selects the first plant, and -1 leaves the combo with no selection.
        DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndex = Errore

        AddHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged

        ' Carica campi nel programmatore
        Programmatore_campi("Pulisci")

        ' Called directly because the handler was still detached when SelectedIndex was set above.
        Caricamento_Maschera(Errore)

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Ricerca_impianti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Ricerca_impianti.SelectedIndexChanged
        On Error GoTo err_

        ' Detached while the fields are reloaded and re-attached afterwards, so the reload cannot
        ' trigger the handler again.
        RemoveHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged
        Caricamento_Maschera(DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndex)
        AddHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    '---------------------------------------------------------------------------
    '-- CARICA MASCHERA IMPIANTI
    '---------------------------------------------------------------------------

    Public Sub Caricamento_Maschera(ByVal Indice As Integer)
        On Error GoTo err_

        Dim Dt As New DataTable

        'CARICAMENTO DATI
        Abilitazione(True, "Load")
        ' VERIFICO SE LA LISTA E' VUOTA
        If Indice = -1 Then
            Exit Sub
        End If

        ' Queries the database again on every call. An index beyond the row count raises an error,
        ' which is shown by MsgBox.
        Dt = Me.ImpiantiTableAdapter.GetData
        ' Carico ID Impianto  (vediamo se serve)
        Me.TextBox_ID_Impianto.Text = Dt.Rows(Indice).Item("ID_Impianti")
        ' Leggo nome impianto

        If Not IsDBNull(Dt.Rows(Indice).Item("Impianto")) Then
            Me.Testo_Impianto.Text = Dt.Rows(Indice).Item("Impianto").ToString
        End If

        If Not IsDBNull(Dt.Rows(Indice).Item("Localita")) Then
            Me.Testo_Localita.Text = Dt.Rows(Indice).Item("Localita").ToString
        End If
        If Not IsDBNull(Dt.Rows(Indice).Item("Codice")) Then
            Me.Testo_Codice.Text = Dt.Rows(Indice).Item("Codice").ToString
        End If
        If Not IsDBNull(Dt.Rows(Indice).Item("Installatore")) Then
            Me.Testo_Installatore.Text = Dt.Rows(Indice).Item("Installatore").ToString
        End If

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    '---------------------------------------------------------------------------
    '-- Event Click Salva
    '---------------------------------------------------------------------------

    Public Sub Salva()
        On Error GoTo ERR_

        Dim Messaggio As String
        Dim Formato As Integer
        Dim offset As Integer
        Dim RowChange As DatiDataSet.ImpiantiRow

        'Recupero valore Off-set
        offset = DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndex

        ' Salvataggio is set by the Modifica and Nuovo buttons. Any other value, such as
        ' "Originale", skips both cases but still rebinds the combo and relocks the fields.
        Select Case Salvataggio

            Case "Modifica"

                Messaggio = "Vuoi salvare le modifiche?"
                Formato = MsgBoxStyle.YesNo + MsgBoxStyle.Question
                Select Case MsgBox(Messaggio, Formato, "Decidi")
                    Case MsgBoxResult.No
                        MessaggioComunicazione("Allulato il salvataggio dei dati !", False, True)
                        ' Reloads the stored row, which throws away the unsaved edits shown in the
                        ' boxes.
                        Caricamento_Maschera(offset)

                    Case MsgBoxResult.Yes
                        ' Looks the row up by the numeric value of the ID box. If nothing matches,
                        ' RowChange is Nothing, the next line errors, ERR_ skips the rebind, and
                        ' Salvataggio stays "Modifica".
                        RowChange = Me.DatiDataSet.Impianti.FindByID_Impianti(Val(TextBox_ID_Impianto.Text))
                        RowChange.Item("Impianto") = Me.Testo_Impianto.Text
                        RowChange.Item("Localita") = Me.Testo_Localita.Text
                        RowChange.Item("Installatore") = Me.Testo_Installatore.Text
                        ' Val keeps only the leading number, so "12a" is stored as 12 and an empty
                        ' box as 0.
                        RowChange.Item("Codice") = Val(Testo_Codice.Text)

                        ' EndEdit commits pending bound edits, Update writes the changed rows to
                        ' the database, and Fill reloads the table so it matches what was stored.
                        Me.Impianti_BindingSource.EndEdit()
                        Me.Validate()
                        Me.ImpiantiTableAdapter.Update(Me.DatiDataSet.Impianti)
                        Me.ImpiantiTableAdapter.Fill(Me.DatiDataSet.Impianti)

                        MessaggioComunicazione("Salvataggio dei dati !", False, True)
                End Select

            Case "Nuovo"

                Messaggio = "Vuoi salvare il nuovo dato?"
                Formato = MsgBoxStyle.YesNo + MsgBoxStyle.Question

                Select Case MsgBox(Messaggio, Formato, "Decidi")
                    Case MsgBoxResult.No
                        ' Cancelling a new entry with no plants sets offset to -1, leaving the
                        ' rebound combo with no selection and skipping Caricamento_Maschera.
                        If Me.Impianti_BindingSource.Count = 0 Then
                            MessaggioComunicazione("Procedura bloccata crea un utente nella lista !!!", False, False)
                            offset = -1
                        Else
                            MessaggioComunicazione("Allulato il salvataggio dei dati !", False, True)
                            offset = 0
                            Caricamento_Maschera(offset)
                        End If

                    Case MsgBoxResult.Yes
                        ' NewRow only creates the row; it becomes part of the table, and so gets
                        ' written by Update, only after Rows.Add.
                        RowChange = DirectCast(Me.DatiDataSet.Impianti.NewRow(), DatiDataSet.ImpiantiRow)
                        RowChange.Item("Impianto") = Me.Testo_Impianto.Text
                        RowChange.Item("Localita") = Me.Testo_Localita.Text
                        RowChange.Item("Installatore") = Me.Testo_Installatore.Text
                        RowChange.Item("Codice") = Val(Testo_Codice.Text)
                        Me.DatiDataSet.Impianti.Rows.Add(RowChange)
                        Me.Impianti_BindingSource.EndEdit()
                        Me.Validate()
                        Me.ImpiantiTableAdapter.Update(Me.DatiDataSet.Impianti)
                        Me.ImpiantiTableAdapter.Fill(Me.DatiDataSet.Impianti)
                        ' After the insert, the first plant in the list is selected, not the row
                        ' just added.
                        offset = 0
                        MessaggioComunicazione("Salvataggio dei dati !", False, True)
                        Caricamento_Maschera(offset)
                End Select

        End Select


        ' Rebinds the combo to the updated table with the handler detached, so setting
        ' SelectedIndex does not reload the fields a second time.
        RemoveHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged
        DirectCast(Me.Ricerca_impianti, ComboBox).Text = ""
        DirectCast(Me.Ricerca_impianti, ComboBox).Items.Clear()
        Me.Ricerca_impianti.LoadingType = CaricamentoCombo.Automatico_con_Query_senza_Add
        Me.Ricerca_impianti.SourceDataString = New String() {"Impianto", "Localita", "ID_Impianti"}
        Me.Ricerca_impianti.SourceDataTable = Me.ImpiantiTableAdapter.GetData
        DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndex = offset
        AddHandler DirectCast(Me.Ricerca_impianti, ComboBox).SelectedIndexChanged, AddressOf Me.Ricerca_impianti_SelectedIndexChanged

        ' fine inserimento lista

        Salvataggio = "Originale"

        ' Pulisci is False, so the values just saved or reloaded stay visible but locked.
        Abilitazione(False, "Load")

fine_:
        Exit Sub

ERR_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    '---------------------------------------------------------------------------
    '-- ABILITAZIONE CAMPI IN MASCHERA
    '---------------------------------------------------------------------------

    Public Sub Abilitazione(ByVal Pulisci As Boolean, ByVal Parametro As String)
        ' IN BASE A STRING PARAMETRO CARICO LE ABILITAZIONI DI TUTTE LE TEXTBOX
        If Pulisci Then
            Testo_Impianto.Text = ""
            Testo_Localita.Text = ""
            Testo_Installatore.Text = ""
            Testo_Codice.Text = ""
        End If

        Dim ColoreCodice, ColoreImpianto, ColoreInstallatore As Color
        Dim StatoLabel As Boolean

        ' An unknown Parametro matches no case: the buttons stay as they were, the colors keep
        ' their default empty value, and StatoLabel stays False, which leaves the fields editable.
        Select Case Parametro

            Case "Load"
                Tasto_salva.Visible = False
                Tasto_nuovo.Enabled = True
                Tasto_modifica.Enabled = True
                ' In Load mode the combo is enabled; in Modifica and Nuovo it is disabled, so the
                ' SelectedIndex that Salva reads as its offset cannot change during an edit.
                Ricerca_impianti.Enabled = True
                ColoreImpianto = Color.LightGray
                ColoreCodice = Color.Gold
                ColoreInstallatore = Color.YellowGreen
                ' True locks all four boxes because it is assigned to ReadOnly below.
                StatoLabel = True

            Case "Modifica"
                Ricerca_impianti.Enabled = False
                Tasto_salva.Visible = True
                Tasto_nuovo.Enabled = False
                Tasto_modifica.Enabled = False
                ColoreImpianto = Color.Beige
                ColoreCodice = Color.Aqua
                ColoreInstallatore = Color.AliceBlue
                StatoLabel = False

            Case "Nuovo"
                Ricerca_impianti.Enabled = False
                Tasto_salva.Visible = True
                Tasto_nuovo.Enabled = False
                Tasto_modifica.Enabled = False
                ColoreImpianto = Color.Aquamarine
                ColoreCodice = Color.Aqua
                ColoreInstallatore = Color.AliceBlue
                StatoLabel = False
        End Select

        ' Testo_Installatore takes ColoreCodice and Testo_Codice takes ColoreInstallatore, so the
        ' names of the color variables do not match the boxes they paint.
        Testo_Impianto.BackColor = ColoreImpianto
        Testo_Localita.BackColor = ColoreImpianto
        Testo_Installatore.BackColor = ColoreCodice
        Testo_Codice.BackColor = ColoreInstallatore

        Testo_Impianto.ReadOnly = StatoLabel
        Testo_Codice.ReadOnly = StatoLabel
        Testo_Localita.ReadOnly = StatoLabel
        Testo_Installatore.ReadOnly = StatoLabel

    End Sub

    '---------------------------------------------------------------------------
    '-- MESSAGGIO
    '---------------------------------------------------------------------------
    Public Sub MessaggioComunicazione(ByVal Testo As String, ByVal Errore As Boolean, ByVal timer As Boolean)
        On Error GoTo err_
        ' Errore picks the error icon or the normal message icon; the text is set the same way in
        ' both cases.
        If Errore = True Then
            Immag_messaggio.Image = My.Resources._Error
        Else
            Immag_messaggio.Image = My.Resources.Messaggio
        End If

        Messaggio.Text = Testo
        Immag_messaggio.Visible = True
        Messaggio.Visible = True

        ' True lets the timer hide the message on its next tick. False stops any pending hide, so
        ' the message stays until a later call enables the timer.
        Timer_messaggio.Enabled = timer

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    Private Sub Timer_messaggio_Tick(sender As Object, e As EventArgs) Handles Timer_messaggio.Tick
        On Error GoTo err_

        Immag_messaggio.Visible = False
        Messaggio.Visible = False
        ' Disabling the timer here makes each message auto-hide only once.
        Timer_messaggio.Enabled = False

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Tasto_modifica_Click(sender As Object, e As System.EventArgs) Handles Tasto_modifica.Click
        ' MODIFICO IL DATO VISIBILE.....
        If Len(TextBox_ID_Impianto.Text) > 0 Then

            ' Pulisci is False, so the values already shown stay in place for editing.
            Abilitazione(False, "Modifica")

            Salvataggio = "Modifica"

            MessaggioComunicazione("Modifica Impianto esistente !", False, False)
        End If

    End Sub

    Private Sub Tasto_nuovo_Click(sender As Object, e As System.EventArgs) Handles Tasto_nuovo.Click

        ' CARICO LA MASCHERA VUOTA
        ' AGISCO SULLA VARIABILE DI SALVATAGGIO....
        On Error GoTo err_

        ' Clears the boxes so a new plant starts from empty fields.
        Abilitazione(True, "Nuovo")
        Salvataggio = "Nuovo"

fine_:
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Tasto_salva_Click(sender As System.Object, e As System.EventArgs) Handles Tasto_salva.Click
        ' VEDO COSA TRATTARE
        Salva()
    End Sub

    Private Sub Stop_prog_Click(sender As Object, e As EventArgs) Handles Stop_prog.Click
        stop_lettura("Programmatore_stop")
    End Sub

    Private Sub Esci_Click(sender As Object, e As EventArgs) Handles Esci.Click
        ' ... CHIUDE IL PROGRAMMATORE E TUTTE LE APPLICAZIONI AL SUO INTERNO
        Me.Close()
    End Sub

    Private Sub Esci_MouseEnter(sender As Object, e As EventArgs) Handles Esci.MouseEnter
        ' Reloads the image from disk on every hover, using a path under the current working
        ' directory.
        Esci.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/EsciR.png")
    End Sub

    Private Sub Esci_MouseLeave(sender As Object, e As EventArgs) Handles Esci.MouseLeave
        Esci.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/EsciN.png")
    End Sub

    '-------------------------------------------------------------------
    ' GESTIONE CONNESSIONE
    '-------------------------------------------------------------------
    Private Sub Connetti(ByVal Richiesta As String, ByVal ONOFF As Boolean, ByVal Rotolo As Boolean)
        '--------------------------------------------------------------
        ' FACCIO il collegamento
        '----------------------------------------
        ' INPUT RICHIESTA STRING
        '
        '   -> "Pc_scan"
        '   -> "Pc_select"
        '   -> "Pc_rotolo"
        '----------------------------------------
        ' ALTRIMENTI RICHIESTA IMPOSTATA SU:  USB_rotolo
        '----------------------------------------
        ' INPUT    Onoff boolean
        '
        '   -> True    COLLEGAMENTO
        '   -> False   OFF LINE
        '
        '--------------------------------------------

        On Error GoTo err_

        ' In the True branch nothing happens unless the form is offline. The port in
        ' Serial_temp(0) is opened at 19200 baud only if one was chosen, and Rotolo controls
        ' whether the port picker and its button are shown.
        If ONOFF Then

            If stati_off_line = True Then
                ' lettura dalla seriale dei dati
                If Serial_temp(0) <> "" Then
                    init_com(Serial_temp(0), 19200)
                End If


                Label_ID_nodo.Text = Serial_temp(1)
                Button_com.Visible = Rotolo
                seriale_setup.Visible = Rotolo
                Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessione.gif")
            End If
        Else

            ' A port that is chosen but refused means the device name failed the check in
            ' Verifica_Connessione.
            If Serial_temp(0) <> "" Then
                MessaggioComunicazione("Apparato non compatibile !!!! ", True, True)
            End If

            Button_com.Visible = Rotolo
            seriale_setup.Visible = Rotolo

            ' Clearing the selection while offline sends the next Verifica_Connessione back to the
            ' "no device" path, which shows the port picker.
            If stati_off_line = True Then
                Serial_temp(0) = ""
                Serial_temp(1) = ""
            End If
        End If


fine_:
        Exit Sub

err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    Private Sub Chiudi_Connessioni()

        '-----------------------------------------------------------
        ' Funzione di chiusura di tutte le connessioni seriali
        '-----------------------------------------------------------
        On Error GoTo err_

        ' Only acts while connected. It resets the label, icon and selected port, marks the form
        ' offline, and re-enables Esci.
        If stati_off_line = False Then
            Label_ID_nodo.Text = "---"
            Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            stati_off_line = True

            Esci.Enabled = True
        End If

fine_:
        Exit Sub

err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    Private Sub Verifica_Connessione(ByVal Richiesta As String, ByVal App As String, ByVal Valore As Integer)
        ' 1) Verifica su quale seriale e presente il match ....
        '-----------------------------------------------------------------------------------------------------
        On Error GoTo err_

        ' With no port chosen, the port list is filled once if empty, the picker is shown through
        ' Connetti with ONOFF False, and nothing is dispatched.
        If stati_off_line = True And Serial_temp(0) = "" Then
            MessaggioComunicazione("Nessun Apparato Selezionato !!! ", True, True)
            If seriale_setup.Items.Count <= 0 Then
                Prepara_Rotolo_Seriali(seriale_setup, False)
            End If

            Connetti("Scan porta " & Richiesta, False, True)
            Exit Sub
        End If


        Select Case Richiesta
            Case "Programmatore"
                ' For "Programmatore", only the two programmer device names are accepted. Any
                ' other name goes to Connetti with ONOFF False, which shows the incompatibility
                ' message and clears the selection.
                If Serial_temp(1) = "Programmatore" Or Serial_temp(1) = "Programmatore Comp" Then
                    If stati_off_line = True Then
                        Connetti("", True, False)
                    End If
                Else
                    Connetti("", False, False)
                    Exit Sub
                End If
            Case "Scanner"
                ' For "Scanner", an empty device name becomes "Programmatore Comp", so such a port
                ' always passes the check below.
                If Serial_temp(1) = "" Then
                    Serial_temp(1) = "Programmatore Comp"
                End If

                If Serial_temp(1) = "Programmatore" Or Serial_temp(1) = "Programmatore Comp" Then
                    If stati_off_line = True Then
                        Connetti("", True, False)
                    End If
                Else
                    Connetti("", False, False)
                    Exit Sub
                End If
        End Select

        ' Each App value matches at most one of these independent Ifs. The empty App passed from
        ' seriale_setup dispatches nothing, and "Telecomando-Leggi" ignores Valore and passes 0.
        If App = "Applicativi" Then

            Applicativi_Programma(Valore)

        End If

        If App = "Badge-Leggi" Then
            Programmatore_TAG(False, Valore)
        End If

        If App = "Badge-Scrivi" Then
            Programmatore_TAG(True, Valore)
        End If

        If App = "Telecomando-Leggi" Then
            Programmatore_TEL("Telecom-Leggi", False, 0)
        End If

        If App = "TeleService-Scrivi" Then
            Programmatore_TEL("Service-Scrivi", True, Valore)
        End If

        If App = "TeleProfili-Scrivi" Then
            Programmatore_TEL("Profili-Scrivi", True, Valore)
        End If

fine_:
        Exit Sub

err_:
        MsgBox(Err.Description)
        Resume fine_

    End Sub

    Private Sub Button_com_Click(sender As Object, e As EventArgs) Handles Button_com.Click

        ' Rebuilds the port list on demand, passing True, unlike the False used when the list is
        ' first filled in Verifica_Connessione.
        Prepara_Rotolo_Seriali(seriale_setup, True)

    End Sub

    Private Sub seriale_setup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles seriale_setup.SelectedIndexChanged
        On Error GoTo err_

        ' Detached so that changes to the list made during the connection check do not re-enter
        ' this handler. Both the normal path and the error path reach fine_, which re-attaches it.
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf Me.seriale_setup_SelectedIndexChanged

        If Me.seriale_setup.SelectedIndex <> -1 Then
            ' Items are expected as "PORT - NAME". For "COM3 - Programmatore", InStr gives 6,
            ' Mid(1, 4) returns "COM3" and Mid from 8 returns "Programmatore". An item without "-"
            ' gives a negative length, which errors into err_.
            Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1,
                                 InStr(seriale_setup.SelectedItem, "-") - 2)
            Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2,
                                 Len(seriale_setup.SelectedItem))
            Verifica_Connessione("Scanner", "", 0)
        End If

fine_:
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf Me.seriale_setup_SelectedIndexChanged
        Exit Sub
err_:
        MsgBox(Err.Description)
        Resume fine_
    End Sub

    Private Sub Immagine_nodo_Click(sender As Object, e As EventArgs) Handles Immagine_nodo.Click
        ' Clicking the connection icon disconnects; nothing happens if the form is already
        ' offline.
        Chiudi_Connessioni()
    End Sub

End Class
