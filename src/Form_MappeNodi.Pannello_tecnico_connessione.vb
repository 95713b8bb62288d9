' Fills the node technical panel from the database and routes serial-link requests to the device
' read and write routines. Pannello_tecnico_nodo loads the selected node's row into text boxes,
' the site combo and four alarm buttons while their change handlers are detached.
' Verifica_Connessione first checks that the device kind stored in Serial_temp(1) fits the
' request, calling Connetti either to open the port held in Serial_temp(0) or to reject the
' device, and then dispatches on tipo. The form-level flag stati_off_line decides whether a
' connection is attempted, and Connetti can clear Serial_temp so that a later call starts a port
' scan.
Imports System.IO
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the parameters of Modulo.Nodo_selezionato. Every field is cleared first, so a node
    ''' with no row, or a null column, leaves that field empty rather than showing the previous
    ''' node's value.
    ''' </summary>
    Private Sub Pannello_tecnico_nodo()
        On Error GoTo Errore

        ' Bloccoclik_nodi is set True and ID_Perif_sel is reset to 0 before loading, and this
        ' method does not set either of them back.
        Bloccoclik_nodi = True
        ID_Perif_sel = 0

        ' Handlers are detached while the fields are filled, so loading a node does not run the
        ' change handlers. They are attached again at the end, also after an error.
        RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        RemoveHandler All_Text1.TextChanged, AddressOf All_Text1_TextChanged
        RemoveHandler All_Text2.TextChanged, AddressOf All_Text2_TextChanged
        RemoveHandler All_Text3.TextChanged, AddressOf All_Text3_TextChanged
        RemoveHandler All_Text4.TextChanged, AddressOf All_Text4_TextChanged
        RemoveHandler Usc_Text1.TextChanged, AddressOf Usc_Text1_TextChanged
        RemoveHandler Usc_Text2.TextChanged, AddressOf Usc_Text2_TextChanged

        RemoveHandler Nodo_etichetta.TextChanged, AddressOf Nodo_etichetta_TextChanged

        TextBox_ID_Nodo.Text = ""
        TextBox_n_profilo.Text = ""
        TextBox_sedi.Text = ""
        TextBox_Id_sedi.Text = ""

        Nodo_etichetta.Text = ""
        Classe_Nodo_Tipo.Text = ""

        All_Text1.Text = ""
        All_Text2.Text = ""
        All_Text3.Text = ""
        All_Text4.Text = ""
        Usc_Text1.Text = ""
        Usc_Text2.Text = ""

        ' Alarm flags and buttons start from the off state, and only the flags read as True
        ' further down switch their button to the ON image.
        Allarme1 = False
        Allarme2 = False
        Allarme3 = False
        Allarme4 = False

        ' The images come from a Resources folder under the process current directory, not the
        ' executable's folder. If the working directory differs, FromFile throws and the error
        ' path runs.
        All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmOFF.png")
        All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmOFF.png")
        All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmOFF.png")
        All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmOFF.png")

        ' Only the first row is read. An empty table leaves every field cleared and the site combo
        ' unchanged.
        Dim tabelletta As DataTable = NodoTableAdapter.EstraiParametroNodo(Modulo.Nodo_selezionato)

        If tabelletta.Rows.Count > 0 Then
            ' The combo is rebuilt from the enabled sites each time, with Sede as value member and
            ' no selection. The node's stored site therefore appears in TextBox_sedi, not in the
            ' combo.
            Scegli_sedi.Text = ""
            Scegli_sedi.Items.Clear()

            Scegli_sedi.LoadingType = MTGCComboBox.CaricamentoCombo.DataTable
            Scegli_sedi.SourceDataString = New String(2) {"Sede", "Com", "Id_Sede"}
            Scegli_sedi.SourceDataTable = SediTableAdapter.Sedi_AbilitateGetDataBy
            Scegli_sedi.ValueMember = "Sede"
            Scegli_sedi.SelectedIndex = -1

            If Not IsDBNull(tabelletta.Rows(0).Item("Descrizione")) Then Nodo_etichetta.Text = tabelletta.Rows(0).Item("Descrizione")
            If Not IsDBNull(tabelletta.Rows(0).Item("Tipo_Nodo")) Then Classe_Nodo_Tipo.Text = tabelletta.Rows(0).Item("Tipo_Nodo")

            If Not IsDBNull(tabelletta.Rows(0).Item("Allarme_1")) Then All_Text1.Text = tabelletta.Rows(0).Item("Allarme_1")
            If Not IsDBNull(tabelletta.Rows(0).Item("Allarme_2")) Then All_Text2.Text = tabelletta.Rows(0).Item("Allarme_2")
            If Not IsDBNull(tabelletta.Rows(0).Item("Allarme_3")) Then All_Text3.Text = tabelletta.Rows(0).Item("Allarme_3")
            If Not IsDBNull(tabelletta.Rows(0).Item("Allarme_4")) Then All_Text4.Text = tabelletta.Rows(0).Item("Allarme_4")

            If Not IsDBNull(tabelletta.Rows(0).Item("Out_1")) Then Usc_Text1.Text = tabelletta.Rows(0).Item("Out_1")
            If Not IsDBNull(tabelletta.Rows(0).Item("Out_2")) Then Usc_Text2.Text = tabelletta.Rows(0).Item("Out_2")

            ' Sedi holds a site ID: its name goes to TextBox_sedi and the ID itself to
            ' TextBox_Id_sedi. A null shows Nessuna Sede and leaves the ID box empty.
            If Not IsDBNull(tabelletta.Rows(0).Item("Sedi")) Then
                TextBox_sedi.Text = SediTableAdapter.RestituisceSededa_ID_Sede(tabelletta.Rows(0).Item("Sedi"))
                TextBox_Id_sedi.Text = tabelletta.Rows(0).Item("Sedi")
            Else
                TextBox_sedi.Text = "Nessuna Sede"
            End If

            ' A_In1 to A_In4 are read with no DBNull check, so a null raises an error. The message
            ' is shown and control jumps to Uscita, and the flags and ON images after that point
            ' are not set.
            Allarme1 = tabelletta.Rows(0).Item("A_In1")
            Allarme2 = tabelletta.Rows(0).Item("A_In2")
            Allarme3 = tabelletta.Rows(0).Item("A_In3")
            Allarme4 = tabelletta.Rows(0).Item("A_In4")

            If Allarme1 Then All_Button1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmON.png")
            If Allarme2 Then All_Button2.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmON.png")
            If Allarme3 Then All_Button3.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmON.png")
            If Allarme4 Then All_Button4.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/AllarmON.png")
        End If

Uscita:
        AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
        AddHandler All_Text1.TextChanged, AddressOf All_Text1_TextChanged
        AddHandler All_Text2.TextChanged, AddressOf All_Text2_TextChanged
        AddHandler All_Text3.TextChanged, AddressOf All_Text3_TextChanged
        AddHandler All_Text4.TextChanged, AddressOf All_Text4_TextChanged
        AddHandler Usc_Text1.TextChanged, AddressOf Usc_Text1_TextChanged
        AddHandler Usc_Text2.TextChanged, AddressOf Usc_Text2_TextChanged

        AddHandler Nodo_etichetta.TextChanged, AddressOf Nodo_etichetta_TextChanged

        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Richiesta is the device kind the command needs (Master, Nodo or Scanner), tipo selects the
    ''' command, and App_N is passed through to the routines it calls.
    ''' </summary>
    Private Sub Verifica_Connessione(ByVal Richiesta As String, ByVal tipo As String, ByVal App_N As Integer)
        On Error GoTo Errore

        ' When off line with no port stored, the user is told no device is selected and the port
        ' list is filled if it is empty. Connetti then stores "Scan porta " plus Richiesta in
        ' Scan_Porte_RS232, for example "Scan porta Master", and shows the port controls. Nothing
        ' is sent.
        If stati_off_line And Serial_temp(0) = "" Then
            MessaggioComunicazione("Nessun Apparato Selezionato !!! ", True, True)
            If seriale_setup.Items.Count <= 0 Then Prepara_Rotolo_Seriali(seriale_setup, False)
            Connetti("Scan porta " & Richiesta, False, True)
            Exit Sub
        Else
            ' Serial_temp(1) must be one of the kinds accepted for Richiesta. On a match the port
            ' is opened only if still off line. On a mismatch, Connetti rejects the device and
            ' Salta skips every command. Any other Richiesta skips this check.
            Select Case Richiesta
                Case "Master"
                    If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                        If stati_off_line Then Connetti("", True, False)
                    Else
                        Connetti("", False, False)
                        GoTo Salta
                    End If

                Case "Nodo"
                    If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                        If stati_off_line Then Connetti("", True, False)
                    Else
                        Connetti("", False, False)
                        GoTo Salta
                    End If

                ' For Scanner, the kind is checked against tipo, so the check runs only when tipo
                ' is exactly Nodo or Master. A command string in tipo skips it.
                Case "Scanner"
                    Select Case tipo
                        Case "Nodo"
                            If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                                If stati_off_line Then Connetti("", True, False)
                            Else
                                Connetti("", False, False)
                                GoTo Salta
                            End If
                        Case "Master"
                            If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                                If stati_off_line Then Connetti("", True, False)
                            Else
                                Connetti("", False, False)
                                GoTo Salta
                            End If
                    End Select
            End Select
        End If

        ' The NOCONN request with App_N 500 starts node polling. The port is opened if needed, and
        ' pending input is discarded and the read counter zeroed before Timer_RS_232 is enabled,
        ' so the timer starts from an empty buffer. NOCONN matches no case below.
        If tipo = "NOCONN" And App_N = 500 Then
            Polling_Nodi()

            If Not porta_rs232.IsOpen Then
                porta_rs232.Open()
            End If
            porta_rs232.DiscardInBuffer()
            Timer_RS_232.Enabled = True
            n_read_com = 0
            Button_test_nodi.Text = "Test OFF"
        End If

        ' An unknown tipo sends nothing. Reads and writes use 250 for Master and 252 for WebServer.
        Select Case tipo
            ' Both master and WebServer reads pass Master-Master as the link mode, along with the
            ' device kind from Serial_temp(1).
            Case "Master-Leggi-Sinottico" : Leggi_dati_sinottico("Master-Master", App_N, 250, Serial_temp(1))
            Case "WebServer-Leggi-Sinottico" : Leggi_dati_sinottico("Master-Master", App_N, 252, Serial_temp(1))
            Case "Master-Leggi-Set" : Leggi_set_parametri_master(250, Serial_temp(1))
            Case "WebServer-Leggi-Set" : Leggi_set_parametri_master(252, Serial_temp(1))
            Case "Master-Leggi-Scenari" : Leggi_set_scenari("Master-Master", App_N, 250, Serial_temp(1))
            Case "WebServer-Leggi-Scenari" : Leggi_set_scenari("Master-Master", App_N, 252, Serial_temp(1))


            ' The M/ prefix maps to mode Master-Nodo (or True for Scrivi_Sinottico_Nodi) and the
            ' N/ prefix to Nodo-Nodo (or False).
            Case "M/Nodo-Leggi-Sinottico" : Leggi_dati_sinottico("Master-Nodo", App_N, 250, Serial_temp(1))
            Case "N/Nodo-Leggi-Sinottico" : Leggi_dati_sinottico("Nodo-Nodo", App_N, 250, Serial_temp(1))
            Case "Master-Leggi-ArchiviMaster" : Archivio_storico_Master()
            Case "M/Nodo-Leggi-ArchiviNodo" : Trasferisci_Archivio_DATABASE("M/Nodo", App_N)
            Case "N/Nodo-Leggi-ArchiviNodo" : Trasferisci_Archivio_DATABASE("N/Nodo", App_N)
            Case "M/Nodo-Leggi-ProfiliAccessi" : Leggi_Profilo_Apparato("Master-Nodo", App_N)
            Case "N/Nodo-Leggi-ProfiliAccessi" : Leggi_Profilo_Apparato("Nodo-Nodo", App_N)
            Case "M/Nodo-Leggi-ProfiliOrari" : Leggi_Profilo_Orario_Accessi("Master-Nodo", App_N)
            Case "N/Nodo-Leggi-ProfiliOrari" : Leggi_Profilo_Orario_Accessi("Nodo-Nodo", App_N)

            Case "N/Nodo-Leggi-Set" : Leggi_set_nodo()
            Case "N/Nodo-Leggi-Dati" : LeggiDATI()
            Case "N/Nodo-Leggi-Orario" : Orario("LEGGI", "NODO")
            Case "Master-Leggi-Orario" : Orario("LEGGI", "MASTER")
            ' Node scenario reads pass 0 and an empty string where the master variants pass 250 or
            ' 252 and the device kind.
            Case "M/Nodo-Leggi-Scenari" : Leggi_set_scenari("Master-Nodo", App_N, 0, "")
            Case "N/Nodo-Leggi-Scenari" : Leggi_set_scenari("Nodo-Nodo", App_N, 0, "")

            Case "Master-Scrivi-Sinottico" : Scrivi_Sinottico_master(250, Serial_temp(1))
            Case "WebServer-Scrivi-Sinottico" : Scrivi_Sinottico_master(252, Serial_temp(1))
            Case "Master-Scrivi-Set" : Scrivi_set_parametri_master(250, Serial_temp(1))
            Case "WebServer-Scrivi-Set" : Scrivi_set_parametri_master(252, Serial_temp(1))
            Case "Master-Scrivi-Scenari" : Scrivi_set_scenari_master(250, Serial_temp(1))
            Case "WebServer-Scrivi-Scenari" : Scrivi_set_scenari_master(252, Serial_temp(1))

            Case "M/Nodo-Scrivi-Sinottico" : Scrivi_Sinottico_Nodi(True, App_N)
            Case "N/Nodo-Scrivi-Sinottico" : Scrivi_Sinottico_Nodi(False, App_N)
            Case "M/Nodo-Scrivi-ProfiliOrari" : Scrivi_Profilo_Orario_Accessi("Master-Nodo", App_N)
            Case "N/Nodo-Scrivi-ProfiliOrari" : Scrivi_Profilo_Orario_Accessi("Nodo-Nodo", App_N)

            Case "N/Nodo-Scrivi-Dati" : ScriviDATI()
            Case "N/Nodo-Scrivi-Orario" : Orario("SCRIVI", "NODO")
            Case "Master-Scrivi-Orario" : Orario("SCRIVI", "MASTER")
            Case "N/Nodo-Scrivi-Set" : Scrivi_set_nodo()
            Case "N/Nodo-Scrivi-CARDSER" : Scrivi_cardservice()
            Case "N/Nodo-Scrivi-IDNodo" : ID_Nodo()

            ' The TUTTI variant passes the fixed value 251 where the other scenario writes pass
            ' App_N.
            Case "M/Nodo-Scrivi-ScenariTUTTI-Nodi" : Scrivi_Scenari_Nodi(True, 251)
            Case "M/Nodo-Scrivi-Scenari" : Scrivi_Scenari_Nodi(True, App_N)
            Case "N/Nodo-Scrivi-Scenari" : Scrivi_Scenari_Nodi(False, App_N)

            Case "N/Nodo-ProfiliAbilita" : Scrivi_profilo_nodi("Abilita")
            Case "N/Nodo-ProfiliDisabilita" : Scrivi_profilo_nodi("Disabilita")

            Case "N/Nodo-AzzeraArchivi" : Azzera_Archivi_nodo()

        End Select
' Reached after dispatch, after a rejected device and after an error, so Barra is hidden in every
' case.
Salta:
        Barra.Visible = False
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Salta
    End Sub

    ''' <summary>
    ''' With ONOFF True, this tries to open the stored port while off line. With ONOFF False, it
    ''' rejects the current device and stores Richiesta in Scan_Porte_RS232. In both branches,
    ''' Rotolo sets the visibility of the port controls, but in the True branch only once the link
    ''' is up.
    ''' </summary>
    Private Sub Connetti(ByVal Richiesta As String, ByVal ONOFF As Boolean, ByVal Rotolo As Boolean)
        On Error GoTo Errore

        If ONOFF Then
            If stati_off_line Then
                If Serial_temp(0) <> "" Then
                    init_com(Serial_temp(0), 38400)
                End If

                ' stati_off_line is read again after init_com. The label, port controls and image
                ' change only if the flag is now False, and if it stays True nothing else happens.
                If stati_off_line = False Then
                    Label_ID_nodo.Text = Serial_temp(1)

                    Button_com.Visible = Rotolo
                    seriale_setup.Visible = Rotolo

                    Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory + "/Resources/connessione.gif")

                    If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                        Label_ID_nodo.Text = Serial_temp(1)
                    End If

                    ' Node kinds append the selected node, so Nodo Usb with node 12 shows "Nodo
                    ' Usb - 12". Master kinds keep the plain kind name set above.
                    If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                        Label_ID_nodo.Text = Serial_temp(1) & " - " & Nodo_selezionato
                    End If
                End If
            End If
        Else
            ' The incompatible-device message appears only when a port was stored. The scan path
            ' from Verifica_Connessione, which has no port, stays silent here.
            If Serial_temp(0) <> "" Then
                MessaggioComunicazione("Apparato non compatibile !!!! ", True, True)
            End If

            Scan_Porte_RS232 = Richiesta ' Scansione automatica delle porte com

            Button_com.Visible = Rotolo
            seriale_setup.Visible = Rotolo

            ' Clearing both entries while off line sends the next Verifica_Connessione call to the
            ' no-device branch, which starts a port scan.
            If stati_off_line Then
                Serial_temp(0) = ""
                Serial_temp(1) = ""
            End If
        End If

Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

End Class
