' Routes the GSM form's device operations to the routines that talk to the selected device. Button
' handlers call Verifica_Connessione with a device kind ("Gsm" or "Scanner") and an operation
' string. It checks that a port or TCP link is chosen and matches PABX_GSM, opens it through
' Connetti while offline, and then tests the operation string against a run of If blocks.
' Serial_temp(0) holds the port name or "TCP" and Serial_temp(1) the device type label;
' seriale_setup_SelectedIndexChanged fills both and Connetti clears them. The file also lays out
' the received profile grid and checks the SIM PIN field.
Imports System.IO
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Threading
Imports System.Drawing.Imaging


Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by the two stop buttons at the end of this file.
    ''' </summary>
    Dim Stop_txrx As Boolean
    ''' <summary>
    ''' The request text Connetti got on its reset branch, such as "Scan porta Gsm"; the port-list
    ''' handler reads it to give an untyped GSMACCESS port the label "Gsm Generico".
    ''' </summary>
    Dim Scan_Porte_RS232 As String

#Region " Codice GSM"


    ''' <summary>
    ''' Single entry point for device operations: Richiesta picks the compatibility table, App the
    ''' operation, and Par1/Par2 are passed through to the operations that take a range or index.
    ''' </summary>
    Private Sub Verifica_Connessione(ByVal Richiesta As String, ByVal App As String, ByVal Par1 As Integer, ByVal Par2 As Integer)
        On Error GoTo L9


        ' Offline with no port chosen: the user is prompted, the port list is filled if empty and
        ' shown through Connetti's reset branch, and the requested operation is dropped. Choosing
        ' a port only connects, so the user must click the button again. This exit bypasses L7, so
        ' Barra is not hidden here.
        If stati_off_line = True And Serial_temp(0) = "" Then
            MessaggioComunicazione("Seleziona Apparato !!! ", False, True, 2000)
            If seriale_setup.Items.Count <= 0 Then Prepara_Rotolo_Seriali(seriale_setup, False)
            Connetti("Scan porta " & Richiesta, False, True)
            Exit Sub

        Else

            ' The "Gsm" and "Scanner" branches are identical. GSMACCESS accepts the labels "Gsm
            ' Usb", "Gsm Generico" and "App Remoto"; GSMSIC accepts "GsmSic Usb" and "App Remoto".
            ' On a match the link is opened only while still offline. On a mismatch Connetti
            ' resets the selection and the jump to L7 skips the operation. Other Richiesta or
            ' PABX_GSM values get no check.
            Select Case Richiesta
                Case "Gsm"
                    Select Case PABX_GSM
                        Case "GSMACCESS"
                            Select Case Serial_temp(1)
                                Case "Gsm Usb", "Gsm Generico", "App Remoto"
                                    If stati_off_line = True Then Connetti("", True, False)
                                Case Else
                                    Connetti("", False, False)
                                    GoTo L7
                            End Select
                        Case "GSMSIC"
                            Select Case Serial_temp(1)
                                Case "GsmSic Usb", "App Remoto"
                                    If stati_off_line = True Then Connetti("", True, False)
                                Case Else
                                    Connetti("", False, False)
                                    GoTo L7
                            End Select

                    End Select

                Case "Scanner"
                    Select Case PABX_GSM
                        Case "GSMACCESS"
                            Select Case Serial_temp(1)
                                Case "Gsm Usb", "Gsm Generico", "App Remoto"
                                    If stati_off_line = True Then Connetti("", True, False)
                                Case Else
                                    Connetti("", False, False)
                                    GoTo L7
                            End Select

                        Case "GSMSIC"
                            Select Case Serial_temp(1)
                                Case "GsmSic Usb", "App Remoto"
                                    If stati_off_line = True Then Connetti("", True, False)
                                Case Else
                                    Connetti("", False, False)
                                    GoTo L7
                            End Select
                    End Select

            End Select


            ' Pending user edits are saved before any operation runs, even when App is empty, as
            ' it is after a port selection.
            If modifica_utente = True Then
                Salva_Database_utenti()
            End If

            'non consento operazioni di scrittura se è un TCP
            If (App = "ID-APP-SCRIVI" Or App = "ID-APP-LEGGI" Or App = "Invia_Audio_Gsm" Or App = "Preleva_Audio_Gsm" _
               Or App = "Sms-Test" Or App = "Sms-Cortesia" Or App = "Segnale" Or App = "Gestore-Rete" Or App = "Gestore-Usato" Or App = "Azzera-Eprom" Or App = "Sblocca-Pin" _
               Or App = "Disabilita-Pin" Or App = "Verifica-Pin" Or App = "Assegna-ID" Or App = "Verifica-NomeBT" Or App = "Associa-NomeBT") And Serial_temp(0) = "TCP" Then
                ' The blocked list also holds reads such as Segnale, Verifica-Pin and
                ' ID-APP-LEGGI. Operations not listed, such as the Leggi-/Scrivi- profile
                ' transfers, still run over TCP.
                MessaggioComunicazione("Operazione non Consentita da remoto !!!! ", True, True, 2000)

            Else


                ' The If blocks are separate rather than ElseIf, but the operation strings differ,
                ' so at most one matches. An empty or unknown App runs nothing. Serial_temp(0) is
                ' passed as the port name or "TCP".
                If App = "Leggi-Utenti/Tutti" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "UTENTI-ALL")
                End If

                If App = "Leggi-Profili" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "PROFILI")
                End If

                If App = "Leggi-Configurazione" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "ALL")
                End If

                If App = "Leggi-Gestore" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "GESTORI")
                End If

                If App = "Leggi-PassworAzioni" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "PASS-AZIONI")
                End If


                If App = "Leggi-Out/MexService" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "OUT/SMS-SERVICE")
                End If

                If App = "Leggi-Ing/SmsFonia" Then
                    Leggi_Profili_Sistema(Serial_temp(0), "ING/SMS-FONIA")
                End If


                If App = "Leggi-Archivio" Then
                    Archivio_storico_GSM(Serial_temp(0))
                End If


                If App = "Leggi-Orario" Then
                    Leggi_orario(Serial_temp(0))
                End If


                If App = "Scrivi-Orario" Then
                    Salva_orario(Serial_temp(0))
                End If

                ' "All users" spans indexes 0 to UtentiMAX - 1; with UtentiMAX = 100 that is
                ' 0..99. "Sel" uses the caller's Par1..Par2 instead.
                If App = "Scrivi-Utenti/Tutti" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "UTENTI-ALL", 0, UtentiMAX - 1)
                End If

                If App = "Scrivi-Utenti/Sel" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "UTENTI-SEL", Par1, Par2)
                End If

                ' Sections that have no user range pass 0, 0.
                If App = "Scrivi-Profili" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "PROFILI", 0, 0)
                End If


                If App = "Scrivi-Configurazione" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "ALL", 0, UtentiMAX - 1)
                End If

                If App = "Scrivi-Gestore" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "GESTORI", 0, 0)
                End If

                If App = "Scrivi-PassworAzioni" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "PASS-AZIONI", 0, 0)
                End If

                If App = "Scrivi-Out/MexService" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "OUT/SMS-SERVICE", 0, 0)
                End If

                If App = "Scrivi-Ing/SmsFonia" Then
                    Scrivi_Profili_Sistema(Serial_temp(0), "ING/SMS-FONIA", 0, 0)
                End If


                ' Test-InOut and Stop-InOut share one routine, and the Boolean chooses start or
                ' stop.
                If App = "Test-InOut" Then
                    Avvia_Test_Ingressi(True, Serial_temp(0))
                End If
                If App = "Stop-InOut" Then
                    Avvia_Test_Ingressi(False, Serial_temp(0))
                End If

                ' The fixed courtesy text goes to the number typed in Numero_admin.
                If App = "Sms-Cortesia" Then
                    Spedisci_Sms(Numero_admin.Text, "GSMDOME Control Registra il numero in rubrica")
                End If

                If App = "Segnale" Then
                    Segnale_Livello()
                End If

                If App = "Gestore-Rete" Then
                    Lista_Gestori()
                End If
                If App = "Gestore-Usato" Then
                    Operatore_INUSO()
                End If

                If App = "Azzera-Eprom" Then
                    Azzera_Memoria_Totale()
                End If

                ' Both PIN operations send Pin.Text and differ only in the mode string.
                ' Pin_TextChanged enables their buttons only when the PIN has at least 4
                ' characters.
                If App = "Sblocca-Pin" Then
                    Pin_Sblocco(Pin.Text, "Sblocco")
                End If

                If App = "Disabilita-Pin" Then
                    Pin_Sblocco(Pin.Text, "MemSblocco")
                End If

                If App = "Verifica-Pin" Then
                    Pin_verifica()
                End If


                ' Par1 and Par2 come straight from the calling handler.
                If App = "Invia_Audio_Gsm" Then
                    Invia_Audio_Gsm(Par1)
                End If

                If App = "Preleva_Audio_Gsm" Then
                    Preleva_Audio_Gsm(Par1, Par2)
                End If

                If App = "LeggiSettori" Then
                    Leggi_Settori()
                End If
                If App = "InviaSettori" Then
                    Invia_Settori()
                End If


                'servizi esclusivi x gsmsic
                If App = "Assegna-ID" And PABX_GSM = "GSMSIC" Then Prepara_AssegnaID()

                ' These GSMSIC-only operations do nothing when PABX_GSM is GSMACCESS, and no
                ' message is shown.
                If App = "Scanner-ID" And PABX_GSM = "GSMSIC" Then ScannerTastiere()

                '30/01/17
                If App = "Set-Tastiere" And PABX_GSM = "GSMSIC" Then Aggiorna_SET_Tastiere(Par1, Par2)

                ' ID and serial reads and writes share ID_APPARATO and differ only in the mode
                ' string.
                If App = "ID-APP-LEGGI" Then ID_APPARATO("Leggi-ID")
                If App = "ID-APP-SCRIVI" Then ID_APPARATO("Scrivi-ID")

                If App = "SERIAL-LEGGI" Then ID_APPARATO("Leggi-SERIAL")
                If App = "SERIAL-SCRIVI" Then ID_APPARATO("Scrivi-SERIAL")

                If App = "Verifica-NomeBT" Then Nome_Blutooth("Leggi")
                If App = "Associa-NomeBT" Then Nome_Blutooth("Scrivi")

            End If
        End If

' Reached on normal completion, on an incompatible device and after an error; in each case the
' progress bar Barra is hidden.
L7:
        Barra.Visible = False
        Exit Sub
' An error raised inside an operation skips all the If tests after it and still ends at L7.
L9:
        MsgBox(Err.Description)
        Resume L7
    End Sub


    ''' <summary>
    ''' With ONOFF True the link is opened, but only while offline: either TCP or a serial port.
    ''' With ONOFF False the selection is reset and the port list is prepared. Rotolo sets whether
    ''' Button_com and seriale_setup are visible. Richiesta is used only on the reset branch.
    ''' </summary>
    Private Sub Connetti(ByVal Richiesta As String, ByVal ONOFF As Boolean, ByVal Rotolo As Boolean)
        On Error GoTo L1
        If ONOFF = True Then
            If stati_off_line = True Then
                If Serial_temp(0) = "TCP" Then
                    ' CON_WAN holds the text "No Internet" when there is no connection.
                    If CON_WAN = "No Internet" Then
                        MessaggioComunicazione("Nessuna Connessione Interet !!!", True, True, 3000)
                    Else
                        ' Both the TCP port and the LAN address must be set before init_TCP is
                        ' tried.
                        If IsNothing(CON_PORT) Or IsNothing(CON_LAN) Then
                            MessaggioComunicazione("Nessuna Valore TCP inserito !!!", True, True, 3000)

                        Else
                            ' The TCP result is left to Timer_ricerca_TCP, so the label shows "In
                            ' attesa" and the image stays on the offline picture for now.
                            init_TCP()
                            Timer_ricerca_TCP.Enabled = True
                            Label_ID_nodo.Text = "In attesa"
                            Button_com.Visible = Rotolo
                            seriale_setup.Visible = Rotolo
                            ' The image path is built from the current working directory, not the
                            ' executable's folder. If the working directory changes, FromFile
                            ' throws and the error handler reports it.
                            Immagine_nodo.Image = System.Drawing.Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")
                        End If
                    End If
                Else
                    ' Serial ports open at 38400 baud. stati_off_line is then checked again: if it
                    ' is still True the port counts as not opened and the selection is cleared.
                    ' Otherwise the device type is shown with the connected image.
                    If Serial_temp(0) <> "" Then init_com(Serial_temp(0), 38400)
                    If stati_off_line = True Then
                        Label_ID_nodo.Text = "---"
                        Immagine_nodo.Image = System.Drawing.Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")
                        Serial_temp(0) = ""
                        Serial_temp(1) = ""
                    Else
                        Label_ID_nodo.Text = Serial_temp(1)
                        Button_com.Visible = Rotolo
                        seriale_setup.Visible = Rotolo
                        Immagine_nodo.Image = System.Drawing.Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessione.gif")
                    End If

                End If
            End If
        Else
            ' The warning appears only when a port had been chosen. The first scan, with
            ' Serial_temp(0) empty, resets quietly.
            If Serial_temp(0) <> "" Then
                MessaggioComunicazione("Apparato non compatibile !!!! ", True, True, 3000)
            End If
            ' The handler is detached while SelectedIndex is set to -1. Clearing the list must not
            ' raise seriale_setup_SelectedIndexChanged, which would call Verifica_Connessione
            ' again.
            RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
            seriale_setup.SelectedIndex = -1
            AddHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
            Scan_Porte_RS232 = Richiesta
            Button_com.Visible = Rotolo
            seriale_setup.Visible = Rotolo
            ' While offline the selection is cleared, so the next Verifica_Connessione takes the
            ' prompt-and-scan path.
            If stati_off_line = True Then
                Serial_temp(0) = ""
                Serial_temp(1) = ""
            End If
        End If
L0:
        Exit Sub
' Errors are shown in a message box and the method returns without retrying.
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub
#End Region

#Region "GSM pannello seriali superiori"

    ''' <summary>
    ''' Refills the port list with the flag True, for a manual rescan.
    ''' </summary>
    Private Sub Button_com_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_com.Click
        Prepara_Rotolo_Seriali(seriale_setup, True)
    End Sub

    ''' <summary>
    ''' Runs when the user picks a port. The handler is detached first because Verifica_Connessione
    ''' can reach Connetti, which sets SelectedIndex to -1 and would re-enter this handler.
    ''' </summary>
    Private Sub seriale_setup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seriale_setup.SelectedIndexChanged
        On Error GoTo L3
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
        Select Case PABX_GSM
            Case "GSMACCESS"
                If seriale_setup.SelectedIndex <> -1 Then
                    ' Items are read as "port - type". For "COM3 - Gsm Usb", InStr finds "-" at 6,
                    ' so Mid(…, 1, 4) gives "COM3" and Mid from 8 gives "Gsm Usb". Only the first
                    ' dash is used. An item with no dash gives a length of -2, Mid throws, and L3
                    ' reports the error.
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, (InStr(seriale_setup.SelectedItem, "-") - 2))
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, (InStr(seriale_setup.SelectedItem, "-") + 2), Len(seriale_setup.SelectedItem))
                    ' An item such as "COM3 - " gives an empty type. During a GSM scan it is
                    ' labelled "Gsm Generico" so that it passes the GSMACCESS compatibility test.
                    If Scan_Porte_RS232 = "Scan porta Gsm" And Serial_temp(1) = "" Then Serial_temp(1) = "Gsm Generico"
                    ' "Scanner" with an empty App only checks compatibility and connects; no
                    ' operation runs.
                    Verifica_Connessione("Scanner", "", 0, 0)
                End If
            ' GSMSIC gives no default type, so an untyped port fails the compatibility test and is
            ' reset.
            Case "GSMSIC"
                If seriale_setup.SelectedIndex <> -1 Then
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, (InStr(seriale_setup.SelectedItem, "-") - 2))
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, (InStr(seriale_setup.SelectedItem, "-") + 2), Len(seriale_setup.SelectedItem))
                    Verifica_Connessione("Scanner", "", 0, 0)
                End If
        End Select
L2:
        ' Verifica_Connessione may have attached the handler again already, and an error also
        ' passes here, so it is detached first and then attached once.
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
        Exit Sub
' After reporting the error, the handler resumes at L2 so that it is attached again.
L3:
        MsgBox(Err.Description)
        Resume L2
    End Sub

    ''' <summary>
    ''' Binds the received profile table and lays out its five named columns. If any of
    ''' Numero_Profilo, Entrata1, Uscita1, Entrata2 or Uscita2 is missing, the error handler exits
    ''' before the group boxes are swapped.
    ''' </summary>
    Private Sub Carica_lista_Profilo(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo L1
        Group_profili_rx.Location = New Point(965, 18)
        Lista_profili.DataSource = Tab_Sinottico_nodo
        ' Sorting is turned off on every column, so the grid keeps the row order received from the
        ' device.
        For cont As Integer = 0 To Lista_profili.Columns.Count - 1
            Lista_profili.Columns(cont).SortMode = DataGridViewColumnSortMode.NotSortable
            Lista_profili.RowTemplate.Height = 20
        Next
        Lista_profili.Columns("Numero_Profilo").DisplayIndex = 0
        Lista_profili.Columns("Entrata1").DisplayIndex = 1
        Lista_profili.Columns("Uscita1").DisplayIndex = 2
        Lista_profili.Columns("Entrata2").DisplayIndex = 3
        Lista_profili.Columns("Uscita2").DisplayIndex = 4
        Lista_profili.Columns("Numero_Profilo").Width = 90
        Lista_profili.Columns("Entrata1").Width = 50
        Lista_profili.Columns("Uscita1").Width = 50
        Lista_profili.Columns("Entrata2").Width = 50
        Lista_profili.Columns("Uscita2").Width = 50
        ' Replaces the database profile box with the received one; ButtonChiudiProfiliorario_Click
        ' swaps them back.
        GroupBox_profili_database.Visible = False
        Group_profili_rx.Visible = True
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Colours the text of every cell in a row from its Numero_Profilo value: "Disabilitato" is
    ''' BlueViolet, "Domenica" Red and "Sabato" OrangeRed. Header cells, which have index -1, are
    ''' skipped.
    ''' </summary>
    Private Sub Lista_profili_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Lista_profili.CellPainting
        On Error GoTo L1
        If e.ColumnIndex = -1 Or e.RowIndex = -1 Then
            Exit Sub
        End If
        ' DBNull is tested first, so the string comparisons below only ever see a real value.
        If Not IsDBNull(Lista_profili.Rows(e.RowIndex).Cells("Numero_Profilo").Value) Then
            If Lista_profili.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Disabilitato" Then
                e.CellStyle.ForeColor = Color.BlueViolet
            End If
            If Lista_profili.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Domenica" Then
                e.CellStyle.ForeColor = Color.Red
            End If
            If Lista_profili.Rows(e.RowIndex).Cells("Numero_Profilo").Value = "Sabato" Then
                e.CellStyle.ForeColor = Color.OrangeRed
            End If
        End If
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub


    ''' <summary>
    ''' Reverses Carica_lista_Profilo's swap and shows the database profile box again.
    ''' </summary>
    Private Sub ButtonChiudiProfiliorario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonChiudiProfiliorario.Click
        Group_profili_rx.Visible = False
        GroupBox_profili_database.Visible = True
    End Sub

    ''' <summary>
    ''' Each operation button does nothing while IniziotimeOut_Com is True, so a new request cannot
    ''' start during a timed exchange.
    ''' </summary>
    Private Sub Button_sblocca_sim_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_sblocca_sim.Click
        'sblocca Pin sim
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Sblocca-Pin", 0, 0)
        End If
    End Sub

    Private Sub ButtonPIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPIN.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Disabilita-Pin", 0, 0)
        End If
    End Sub

    Private Sub Verifica_pin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verifica_pin.Click
        'confronta pin con quello in memoria del nodo
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Verifica-Pin", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' IsHandleCreated keeps the warning from appearing while the form is still setting up the
    ''' control. "123" turns the box red and disables both PIN buttons, with a warning on each
    ''' keystroke; "1234" enables them.
    ''' </summary>
    Private Sub Pin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pin.TextChanged
        On Error GoTo L1
        If Pin.IsHandleCreated = True Then
            If Len(Pin.Text) >= 4 Then
                ButtonPIN.Enabled = True
                Button_sblocca_sim.Enabled = True
                Pin.BackColor = Color.LightGray
                Pin.ForeColor = Color.Black
            Else
                MessaggioComunicazione("Attenzione Pin Sim inserisci almeno 4 cifre!", True, True, 3000)
                ButtonPIN.Enabled = False
                Button_sblocca_sim.Enabled = False
                Pin.BackColor = Color.Red
                Pin.ForeColor = Color.White
            End If


        End If
L0:
        Exit Sub
L1:
        MsgBox(Err.Description)
        Resume L0
    End Sub


    Private Sub Lista_Operatori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lista_Operatori.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Gestore-Rete", 0, 0)

        End If
    End Sub

    Private Sub Operatore_usato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Operatore_usato.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Gestore-Usato", 0, 0)

        End If
    End Sub


    Private Sub Invia_SMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Sms-Test", 0, 0)

        End If
    End Sub


    Private Sub Button_mex_pred_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_mex_pred.Click
        If IniziotimeOut_Com = False Then
            'predispone l'utente a registrazione del numero di telefono con il quale si è in comunicazione ,con l'acquisizione di un messaggio di registrazione in rubrica
            Verifica_Connessione("Gsm", "Sms-Cortesia", 0, 0)
        End If
    End Sub


    Private Sub Livello_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Livello.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Segnale", 0, 0)
        End If
    End Sub

    Private Sub Orario_gsm_modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Orario_gsm_modifica.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Scrivi-Orario", 0, 0)
        End If
    End Sub


    Private Sub Orario_gsm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Orario_gsm.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Leggi-Orario", 0, 0)
        End If
    End Sub


    Private Sub Leggi_Profilo_Orario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leggi_Profilo_Orario.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Leggi-Profili", 0, 0)
        End If
    End Sub

    Private Sub Button_ricevi_archivio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ricevi_archivio.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Leggi-Archivio", 0, 0)
        End If
    End Sub


    Private Sub Pulisci_eprom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pulisci_eprom.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Azzera-Eprom", 0, 0)
        End If
    End Sub

    Private Sub Leggi_Profilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leggi_Profilo.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Leggi-Configurazione", 0, 0)
        End If
    End Sub

    Private Sub Scrivi_Profilo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scrivi_Profilo.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Scrivi-Configurazione", 0, 0)
        End If
    End Sub

    Private Sub Button_set_out_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Scrivi-Out/MexService", 0, 0)
        End If
    End Sub

    Private Sub Button_set_ingsmsfonia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Scrivi-Ing/SmsFonia", 0, 0)
        End If
    End Sub

    Private Sub Button_Gestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Scrivi-Gestore", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Two operations run in order, each with its own connection check. Set-Tastiere (range 0..3)
    ''' runs only on GSMSIC, then the action passwords are written. If the first call finds an
    ''' incompatible device it resets the selection, and the second call then goes to the prompt
    ''' path.
    ''' </summary>
    Private Sub Button_Pass_Azioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Pass_Azioni.Click
        If IniziotimeOut_Com = False Then
            Verifica_Connessione("Gsm", "Set-Tastiere", 0, 3)
            Verifica_Connessione("Gsm", "Scrivi-PassworAzioni", 0, 0)
        End If
    End Sub


    ''' <summary>
    ''' The stop buttons are not guarded by IniziotimeOut_Com, so they respond while a transfer is
    ''' running.
    ''' </summary>
    Private Sub Button_Stop_Sistema_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Stop_Sistema.Click
        Stop_txrx = True
    End Sub


    ''' <summary>
    ''' Sets the same flag as Button_Stop_Sistema.
    ''' </summary>
    Private Sub ButtonStop_Archivio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonStop_Archivio.Click
        Stop_txrx = True
    End Sub


#End Region


End Class
