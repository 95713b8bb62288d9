' Builds two diagnostic views for the selected device: an alarm panel and an advanced panel. The
' alarm panel shows input, sector, siren, tamper, battery and mains states. In the advanced panel
' an action and an optional parameter are chosen from two combos and then sent. Carica_Azioni is
' the entry point: it resolves the node, loads the node's device table and binds the device combo.
' Then, depending on Tasto_conn and the device type, it either requests status and shows the alarm
' panel or opens the advanced panel. Two timers blink the siren and tamper indicators, and each
' routine reports errors through Err.Description in a message box.
Imports WelneRen.Modulo

Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the alarm panel from shared state filled elsewhere (Ingressi_All_* arrays,
    ''' Settori_inseriti, Out_* and Anomalie_* flags). The arrays are zero-based while the controls
    ''' are numbered from 1, hence every Indice - 1.
    ''' </summary>
    Private Sub Pannello_allarmi()
        On Error GoTo errore_a
        Dim Indice As Integer
        Dim seconda_pagina As Boolean
        Dim NUM_Ingressi_in_Daytime As Integer
        Dim NUM_Settori_presenti As Integer

        Panel_comandi.Visible = False
        TextBox_pwb.Visible = False
        ComboBox_utente_sic.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False

        ' The panel type fixes how many input and sector controls are refreshed. Any other text,
        ' such as the "----" placeholder written by Carica_Azioni if nothing replaces it, only
        ' centres and shows the panel with whatever the controls already display.
        Select Case Centrale_tipo.Text
            Case "ELIOS", "NET8/32"
                NUM_Ingressi_in_Daytime = 16
                NUM_Settori_presenti = 4
                Ins_Tot.Enabled = True
                Dis_Tot.Enabled = True
            Case "AKITA08"
                NUM_Ingressi_in_Daytime = 8
                NUM_Settori_presenti = 4
                Ins_Tot.Enabled = True
                Dis_Tot.Enabled = True
            Case "PREGIO", "ETR100", "VILLEGGIO", "NET5"
                NUM_Ingressi_in_Daytime = 32
                NUM_Settori_presenti = 8
                Ins_Tot.Enabled = True
                Dis_Tot.Enabled = True
            Case Else
                Panel_Allarmi.Location = New System.Drawing.Point((Me.Width - Panel_Allarmi.Width) / 2, (Me.Height - Panel_Allarmi.Height) / 2)
                Panel_Allarmi.Visible = True
                Exit Sub
        End Select

        ' Both blink timers are stopped first, so they run again only if the
        ' memory-without-live-condition branches below re-enable them.
        Timer_allarme.Enabled = False
        Timer_Manomissione.Enabled = False
        For Indice = 1 To NUM_Ingressi_in_Daytime
            ' Precedence per input: an excluded input wins (yellow, delete icon, grey label), then
            ' memorised alarm, then live state. Example: memorised input, general alarm output
            ' idle, state bit set gives a red background; state bit clear gives light coral.
            If Ingressi_All_esclusi(Indice - 1) Then
                Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackColor = Color.Yellow
                Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Delete.png")
                Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(Indice)).ForeColor = Color.Gray
            Else
                ' Clears an icon left by an earlier refresh, because the branches below only
                ' recolour the background.
                Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackgroundImage = Nothing
                Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(Indice)).ForeColor = Color.Black
                If Ingressi_All_memoria(Indice - 1) Then
                    ' While the general alarm output is active, a memorised input shows the alarm
                    ' icon and a red label rather than a background colour.
                    If Out_Allarme_generale Then
                        Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
                        Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(Indice)).ForeColor = Color.Red
                    Else
                        If Ingressi_All_stato(Indice - 1) Then
                            Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackColor = Color.Red
                            Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(Indice)).ForeColor = Color.Red
                        Else
                            Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackColor = Color.LightCoral
                            Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(Indice)).ForeColor = Color.LightCoral
                        End If
                    End If
                Else
                    ' A non-memorised input is green when its state bit is set and grey when it is
                    ' clear.
                    If Ingressi_All_stato(Indice - 1) Then
                        Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackColor = Color.Green
                    Else
                        Panel_Allarmi.Controls("Stato_ingresso" & Format(Indice)).BackColor = Color.Gray
                    End If
                End If
            End If
        Next
        ' DateString and TimeOfDay give the current date and time at the moment of drawing.
        Label_ora_allarm.Text = "Report  " & DateString & "  " & TimeOfDay

        seconda_pagina = False
        ' Sectors 1–4 live in GroupBox_area_1 and 5–8 in GroupBox_area_2, so only the 8-sector
        ' types touch the second box. With 4 sectors, Indice stops at 4.
        For Indice = 1 To NUM_Settori_presenti
            If Indice < 5 Then
                ' An armed sector is shown red; a disarmed sector is shown green.
                If Settori_inseriti(Indice - 1) Then
                    GroupBox_area_1.Controls("Stato_insS" & Format(Indice)).BackColor = Color.Red
                    GroupBox_area_1.Controls("Etichetta_S" & Format(Indice)).ForeColor = Color.Red
                    seconda_pagina = True
                Else
                    GroupBox_area_1.Controls("Stato_insS" & Format(Indice)).BackColor = Color.Green
                    GroupBox_area_1.Controls("Etichetta_S" & Format(Indice)).ForeColor = Color.Green
                End If
            Else
                If Settori_inseriti(Indice - 1) Then
                    GroupBox_area_2.Controls("Stato_insS" & Format(Indice)).BackColor = Color.Red
                    GroupBox_area_2.Controls("Etichetta_S" & Format(Indice)).ForeColor = Color.Red
                    seconda_pagina = True
                Else
                    GroupBox_area_2.Controls("Stato_insS" & Format(Indice)).BackColor = Color.Green
                    GroupBox_area_2.Controls("Etichetta_S" & Format(Indice)).ForeColor = Color.Green
                End If
            End If
        Next


        ' Siren indicator. With memory set and output active it shows the steady alarm image. With
        ' memory set but output idle it shows the same image and starts Timer_allarme, which
        ' toggles visibility. With no memory it is visible steadily, and the on/off image follows
        ' the output.
        If Out_memAllarme_generale Then
            If Out_Allarme_generale Then
                ReleAllarme.Visible = True
                ReleAllarme.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
            Else
                ReleAllarme.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
                Timer_allarme.Enabled = True
            End If
        Else
            ReleAllarme.Visible = True
            If Out_Allarme_generale Then
                ReleAllarme.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
            Else
                ReleAllarme.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
            End If
        End If

        ' Same three-way scheme for tamper, driven by Anomalie_Tamper and blinking through
        ' Timer_Manomissione.
        If Out_memAllarme_manomissione Then
            If Anomalie_Tamper Then
                Relemanomissione.Visible = True
                Relemanomissione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/MANOMON.png")
            Else
                Relemanomissione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/MANOMON.png")
                Timer_Manomissione.Enabled = True
            End If
        Else
            Relemanomissione.Visible = True
            If Anomalie_Tamper Then
                Relemanomissione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/MANOMON.png")
            Else
                Relemanomissione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/MANOMOFF.png")
            End If
        End If

        '*** Batterie
        If Anomalie_Batteria Then
            ' A battery anomaly selects the OFF image; otherwise ON is shown.
            Batteria.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/BatteriaOFF.png")
        Else
            Batteria.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/BatteriaON.png")
        End If
        '*** Rete
        If Anomalie_Rete Then
            ' A mains anomaly selects the OFF socket image; otherwise ON is shown.
            Rete220.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/presa220OFF.png")
        Else
            Rete220.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/presa220ON.png")
        End If

        ' Centres the panel on the form; "/" yields a Double that is rounded into the Integer
        ' point. Example: form 1024 wide, panel 600 gives x = 212.
        Panel_Allarmi.Location = New System.Drawing.Point((Me.Width - Panel_Allarmi.Width) / 2, (Me.Height - Panel_Allarmi.Height) / 2)
        Panel_Allarmi.Visible = True
Exit_sub:
        Exit Sub
' Any failure, such as a control name not found (Nothing) or a missing image file, is shown and
' ends the routine. Controls updated before the failure keep their new look.
errore_a:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub


    ''' <summary>
    ''' Sends the chosen action. The low value is the selected parameter's Col1, or 255 when no
    ''' parameter is selected.
    ''' </summary>
    Private Sub Label_1_invio_avanz_Click(sender As System.Object, e As System.EventArgs) Handles Label_1_invio_avanz.Click
        On Error GoTo Err_exit
        Dato_L_Edit_Test.Enabled = False


        ' Without a selected action nothing is sent; a message is shown for 2000 instead.
        If Dato_H_Edit_Test.SelectedIndex = -1 Then
            MessaggioComunicazione("Nessuna Azione è selezionata", False, True, 2000)
        Else
            If Dato_L_Edit_Test.Enabled And Dato_L_Edit_Test.SelectedIndex = -1 Then
                MessaggioComunicazione("Nessun Parametro è stato selezionato", False, True, 2000)
            Else
                ' Example: action selected, parameter combo at -1, so Esegui_Azione_Secca receives
                ' (action Col1, 255, "").
                If Dato_L_Edit_Test.SelectedIndex = -1 Then
                    Esegui_Azione_Secca(Dato_H_Edit_Test.SelectedItem.Col1, 255, "")
                Else
                    Esegui_Azione_Secca(Dato_H_Edit_Test.SelectedItem.Col1, Dato_L_Edit_Test.SelectedItem.Col1, "")
                End If
            End If
        End If

Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub

    ''' <summary>
    ''' Runs when the action changes: it repopulates the parameter combo and updates the summary
    ''' labels and send button.
    ''' </summary>
    Private Sub Dato_H_Edit_Test_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Dato_H_Edit_Test.SelectedIndexChanged
        On Error GoTo Err_exit

        ' Detached so that refilling the parameter combo in Prepara_Rotolo_Dato_L does not run the
        ' parameter handler; it is reattached after the update.
        RemoveHandler Dato_L_Edit_Test.SelectedIndexChanged, AddressOf Dato_L_Edit_Test_SelectedIndexChanged


        If Dato_H_Edit_Test.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Fills the parameter combo from table_periferiche_modulo for the chosen action. Whether
        ' it leaves that combo enabled decides the send button below.
        Prepara_Rotolo_Dato_L(Periferica_Edit_Test, Dato_H_Edit_Test, Dato_L_Edit_Test, table_periferiche_modulo)

        Label_Parametro2A.Text = "Invia comando"
        Label_Parametro2A.ForeColor = Color.Red
        Label_Parametro3A.Text = Dato_H_Edit_Test.SelectedItem.Col1
        Label_Parametro4A.Text = "--"
        Label_Parametro5A.Text = "--"
        Label_Parametro6A.Text = "--"
        Label_Parametro7A.Text = "--"
        ' An action without a parameter (combo disabled) can be sent at once, so the button turns
        ' red and active. Otherwise it stays grey until a parameter is picked.
        If Dato_L_Edit_Test.Enabled = False Then
            Label_1_invio_avanz.BackColor = Color.Red
            Label_1_invio_avanz.Enabled = True
        Else
            Label_1_invio_avanz.BackColor = Color.Gray
            Label_1_invio_avanz.Enabled = False
        End If

        AddHandler Dato_L_Edit_Test.SelectedIndexChanged, AddressOf Dato_L_Edit_Test_SelectedIndexChanged
Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub

    ''' <summary>
    ''' Runs when a parameter is picked: it enables the send button and shows the parameter in the
    ''' summary labels.
    ''' </summary>
    Private Sub Dato_L_Edit_Test_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Dato_L_Edit_Test.SelectedIndexChanged
        On Error GoTo Err_exit
        Dim Tipo As String

        If Dato_L_Edit_Test.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' Periferica_principale maps the device row's Tipo to a main type. For "LP-TAS", "LP-TAG"
        ' and "LP-COD", index 0 is labelled as all profiles enabled instead of the item text.
        Tipo = Modulo.Periferica_principale(Periferiche_row("Tipo"))
        Label_Parametro4A.Text = "Parametro"
        Label_Parametro4A.ForeColor = Color.Red
        Label_1_invio_avanz.BackColor = Color.Red
        Label_1_invio_avanz.Enabled = True
        If Dato_L_Edit_Test.SelectedIndex = 0 Then
            If Tipo = "LP-TAS" Or Tipo = "LP-TAG" Or Tipo = "LP-COD" Then
                Label_Parametro5A.Text = "Tutti Profili Abilitati"
            Else
                Label_Parametro5A.Text = Dato_L_Edit_Test.SelectedItem.Col1
            End If
        Else
            Label_Parametro5A.Text = Dato_L_Edit_Test.SelectedItem.Col1
        End If

Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub

    ''' <summary>
    ''' Opens the advanced panel for the current device. Only par0–par6 reach labels. trovata_su_bus
    ''' picks the "ON" or "EL" image suffix for the device picture.
    ''' </summary>
    Private Sub Pannello_Periferiche_avanzato(par0 As String, par1 As String, par2 As String, par3 As String, par4 As String, par5 As String, par6 As String, par7 As String, par8 As String, Descrizione As String, trovata_su_bus As Boolean)
        On Error GoTo Err_exit
        Dim NUMERO_righe As Integer
        Dim MyLocations(5) As Integer

        Label_0_Parametro.Text = Descrizione
        Label_ora_periferica.Text = "Report  " & DateString & "  " & TimeOfDay

        NUMERO_righe = 0

        Panel_Periferiche1.Visible = False
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False
        Stop_scansione.Visible = False
        Dim Test_in_esecuzione As Boolean = False

        ' The action handler is detached while Prepara_Rotolo_Dato_H refills the combos, so
        ' population does not trigger it. It is reattached once the image is set.
        RemoveHandler Dato_H_Edit_Test.SelectedIndexChanged, AddressOf Dato_H_Edit_Test_SelectedIndexChanged

        Prepara_Rotolo_Dato_H(Periferica_Edit_Test, Dato_H_Edit_Test, Dato_L_Edit_Test)
        If Not trovata_su_bus Then
            Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Modulo.Immag_Periferiche(Periferiche_row("Tipo")) & "EL.png")
        Else
            Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Modulo.Immag_Periferiche(Periferiche_row("Tipo")) & "ON.png")
        End If
        AddHandler Dato_H_Edit_Test.SelectedIndexChanged, AddressOf Dato_H_Edit_Test_SelectedIndexChanged

        ' In "Test-Master" mode and for the relay node types, the device detection and ID
        ' management buttons are disabled; otherwise they are enabled.
        If Tasto_conn = "Test-Master" Or Periferiche_row.Tipo = "REL1NODO" Or Periferiche_row.Tipo = "REL2NODO" Then
            Rileva_Periferiche.Enabled = False
            Rileva_Periferiche_tipo.Enabled = False
            Cambia_ID_elenco.Enabled = False
            Cambia_ID_Periferica.Enabled = False
            Reset_ID_Periferica.Enabled = False
            Sostituisci_ID.Enabled = False
        Else
            Rileva_Periferiche.Enabled = True
            Rileva_Periferiche_tipo.Enabled = True
            Cambia_ID_elenco.Enabled = True
            Cambia_ID_Periferica.Enabled = True
            Reset_ID_Periferica.Enabled = True
            Sostituisci_ID.Enabled = True
        End If

        ' Labels and the send button are reset to a neutral, disabled look before the caller's
        ' values are written at the end.
        Label_Parametro1.Text = "---"
        Label_1_invio_avanz.BackColor = Color.Silver
        Label_1_invio_avanz.Enabled = False
        Label_Parametro2A.Text = "---"

        Label_Parametro3A.ForeColor = Color.Black
        Label_Parametro3A.Text = "---"

        Label_Parametro4A.ForeColor = Color.Black
        Label_Parametro4A.Text = "---"
        Label_Parametro5A.Text = "---"
        Label_Parametro6A.Text = "---"
        Label_Parametro7A.Text = "---"

        ' Positions a stack centred vertically: the first panel plus two more 100-pixel rows. Each
        ' following slot steps 119 after the first, then 102. Example: form height 800, panel
        ' height 117 gives (800 - 317) / 2 = 241.5, rounded to 242, then 361. Only the first two
        ' slots are used.
        NUMERO_righe = 3 'il numero di pannelli in pile da visualizzare
        Dim X_dist As Integer
        X_dist = (Me.Width - Panel_Periferiche1.Width) / 2
        MyLocations(0) = (Me.Height - (Panel_Periferiche1.Height + (100 * (NUMERO_righe - 1)))) / 2
        MyLocations(1) = MyLocations(0) + (117 + 2)
        MyLocations(2) = MyLocations(1) + (100 + 2)
        MyLocations(3) = MyLocations(2) + (100 + 2)
        MyLocations(4) = MyLocations(3) + (100 + 2)
        MyLocations(5) = MyLocations(4) + (100 + 2)

        Panel_Periferiche1.Location = New Point(X_dist, MyLocations(0))
        Panel_Periferiche7.Location = New Point(X_dist, MyLocations(1))

        Panel_Periferiche1.Visible = True
        Panel_Periferiche7.Visible = True
        Dato_H_Edit_Test.Visible = True
        Dato_L_Edit_Test.Visible = True


        ' The caller's values overwrite the placeholders; Carica_Azioni passes the device type as
        ' par0 and "---" for the rest.
        Label_Parametro1.Text = par0
        Label_Parametro2A.Text = par1
        Label_Parametro3A.Text = par2
        Label_Parametro4A.Text = par3
        Label_Parametro5A.Text = par4
        Label_Parametro6A.Text = par5
        Label_Parametro7A.Text = par6


Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub


    ''' <summary>
    ''' Each tick flips the siren indicator's visibility, producing a blink while Pannello_allarmi
    ''' keeps the timer enabled.
    ''' </summary>
    Private Sub Timer_allarme_Tick(sender As Object, e As EventArgs) Handles Timer_allarme.Tick
        On Error GoTo Err_exit
        If ReleAllarme.Visible Then
            ReleAllarme.Visible = False
        Else
            ReleAllarme.Visible = True
        End If
Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub

    ''' <summary>
    ''' Same blink for the tamper indicator while Timer_Manomissione is enabled.
    ''' </summary>
    Private Sub Timer_Manomissione_Tick(sender As Object, e As EventArgs) Handles Timer_Manomissione.Tick
        On Error GoTo Err_exit
        If Relemanomissione.Visible Then
            Relemanomissione.Visible = False
        Else
            Relemanomissione.Visible = True
        End If
Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub


    ''' <summary>
    ''' Puts the screen into the state named by Richiesta; any other string changes nothing.
    ''' </summary>
    Public Sub Pulisci_schermo(ByVal Richiesta As String)
        On Error GoTo Err_exit

        Select Case Richiesta
            Case "Load"
                Panel_comandi.Visible = False
                LineaOR.Visible = False
                LineaVER.Visible = False
                Panel_Periferiche1.Visible = False
                Panel_Periferiche7.Visible = False
                Esci.Enabled = True
                Button_elenco.Enabled = True
                Button_inserisci_nuove.Enabled = True
            Case "Elenco-apri"
                Panel_comandi.Visible = False
                LineaOR.Visible = False
                LineaVER.Visible = False
                Panel_Periferiche1.Visible = False
                Panel_Periferiche7.Visible = False
                GroupBox_periferiche_elenco.Visible = True
                Elenco_Icone_open = True
                Button_inserisci_nuove.Enabled = False
                Button_elenco.Enabled = False
                Button_salva_etichette.Visible = False
            Case "Elenco-chiude"
                ' Edited labels are saved through Salva before the list closes. The list is made
                ' read-only first, then every icon-edit and mouse flag is cleared.
                If modifica_etichette Then
                    Lista_Comandi.ReadOnly = True
                    Salva()
                End If
                GroupBox_periferiche_elenco.Visible = False
                Elenco_Icone_open = False
                Esci.Enabled = True
                Button_inserisci_nuove.Enabled = True
                Button_elenco.Enabled = True
                Modifica_icona = False
                Immag_Modifica_icona = False
                Mousemuove_icona = False
                Mouse_Attivo = False
                modifica_etichette = False
                Button_salva_etichette.Visible = False
        End Select

Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub

    End Sub

    ''' <summary>
    ''' Loads the actions for the selected device (Periferiche_row) and opens the view that fits the
    ''' device and the connection mode in Tasto_conn.
    ''' </summary>
    Public Sub Carica_Azioni()
        On Error GoTo Err_exit
        ' occorre richiamare id_nodo x estrarre periferiche mappa
        Dim Table_Controllo As New DataTable
        Dim Row_controllo As DataRow

        '*** carica su pannello avanzato

        Classe_periferica.Visible = False

        ' ID_NODO comes from the selected node name. table_periferiche_modulo is the node's device
        ' table that Prepara_Rotolo_Dato_L later reads.
        ID_NODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
        table_periferiche_modulo = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO) ' table_periferiche_modulo è il data-set x controllare quali periferiche ci sono nel nodo e cosa possono fare
        ' A one-row table holding only the selected device is bound to the hidden device combo.
        ' Index 0 selects that device for the Prepara_Rotolo routines.
        Table_Controllo.Columns.Add("Numero", GetType(String))
        Table_Controllo.Columns.Add("Tipo", GetType(String))
        Table_Controllo.Columns.Add("Descrizione", GetType(String))
        Row_controllo = Table_Controllo.NewRow
        Row_controllo("Numero") = Periferiche_row.Numero
        Row_controllo("Tipo") = Periferiche_row.Tipo
        Row_controllo("Descrizione") = Periferiche_row.Descrizione
        Table_Controllo.Rows.InsertAt(Row_controllo, 0)

        Periferica_Edit_Test.Items.Clear()
        Periferica_Edit_Test.LoadingType = 1
        Periferica_Edit_Test.SourceDataString = New String() {"Numero", "Tipo", "Descrizione"}
        Periferica_Edit_Test.SourceDataTable = Table_Controllo
        Periferica_Edit_Test.SelectedIndex = 0
        Periferica_Edit_Test.Visible = False

        '***********************************************************************************************************
        Dim Ch1 As String
        Dim Ch2 As String
        Dim Ch3 As String
        Dim Ch4 As String
        Dim Ch5 As String
        Dim Ch6 As String
        Dim Ch7 As String
        Dim Ch8 As String
        Dim Ch9 As String

        Dim All_attuatore As Boolean
        All_attuatore = False
        Dim periferica_dannoi As String
        ' Uses the main type when Periferica_principale returns one, otherwise the raw Tipo.
        periferica_dannoi = Periferica_principale(Periferiche_row("Tipo"))
        If periferica_dannoi = "" Then
            periferica_dannoi = Periferiche_row("Tipo")
        End If

        ' All_attuatore marks the device's last address in its block: Attuatore +
        ' Indirizzi_impiegati - 1. Example: Attuatore 10 with 4 addresses matches Numero 13.
        If periferica_dannoi = "SIC-ELMO" Or periferica_dannoi = "F-PRINT" Or periferica_dannoi = "AKITA08" Then
            If Periferiche_row.Numero = (Periferiche_row.Attuatore + (Indirizzi_impiegati(periferica_dannoi) - 1)) Then All_attuatore = True
        End If
        ' For "IN-06" the last two addresses qualify. Example: Attuatore 10 with 4 addresses
        ' matches Numero 12 or 13.
        If periferica_dannoi = "IN-06" Then
            If Periferiche_row.Numero = (Periferiche_row.Attuatore + (Indirizzi_impiegati(periferica_dannoi) - 2)) Or Periferiche_row.Numero = (Periferiche_row.Attuatore + (Indirizzi_impiegati(periferica_dannoi) - 1)) Then All_attuatore = True
        End If

        Ch1 = Periferiche_row.Tipo
        Ch2 = "---"
        Ch3 = "---"
        Ch4 = "---"
        Ch5 = "---"
        Ch6 = "---"
        Ch7 = "---"
        Ch8 = "---"
        Ch9 = "---"


        ' Only "Test-Master" and "Test-Nodo" open a view; other values stop after the device combo
        ' is loaded.
        Select Case Tasto_conn
            Case "Test-Master"
                ' In master mode the alarm node types open no view at all.
                If periferica_dannoi = "AL1NODO" Or periferica_dannoi = "AL2NODO" Or periferica_dannoi = "AL3NODO" Or periferica_dannoi = "AL4NODO" Then Exit Sub
                ' On the last address of a "SIC-ELMO" or "AKITA08" device, status is requested and
                ' the alarm panel is drawn only when cod_mex_error is 0. The advanced panel is
                ' skipped.
                If periferica_dannoi = "SIC-ELMO" Or periferica_dannoi = "AKITA08" Then
                    If All_attuatore Then
                        Centrale_tipo.Text = "----"
                        Ricevi_Stato()
                        If cod_mex_error = 0 Then Pannello_allarmi()
                        Exit Sub
                    End If
                End If
                Pannello_Periferiche_avanzato(Ch1, Ch2, Ch3, Ch4, Ch5, Ch6, Ch7, Ch8, Ch9, Periferiche_row.Descrizione, True)
            Case "Test-Nodo"
                Label_1_invio_avanz.BackColor = Color.Silver
                Label_1_invio_avanz.Enabled = False
                Label_Parametro2A.Text = "---"
                Label_Parametro3A.Text = "---"
                Label_Parametro4A.Text = "---"
                Label_Parametro5A.Text = "---"
                Label_Parametro6A.Text = "---"
                ' In node mode the same status request is made, but the alarm panel is not drawn
                ' here. The send button and labels are reset first.
                If periferica_dannoi = "SIC-ELMO" Or periferica_dannoi = "AKITA08" Then
                    If All_attuatore Then
                        Centrale_tipo.Text = "----"
                        Ricevi_Stato()
                        Exit Sub
                    End If
                End If
                Pannello_Periferiche_avanzato(Ch1, Ch2, Ch3, Ch4, Ch5, Ch6, Ch7, Ch8, Ch9, Periferiche_row.Descrizione, True)
        End Select


Exit_sub:
        Exit Sub
Err_exit:
        MsgBox(Err.Description)
        Resume Exit_sub
    End Sub

End Class
