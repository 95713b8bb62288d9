' Reads the state of a selected peripheral or control unit over the serial port and shows it on
' the form, and drives the row editor that fills ten action rows through four chained combo boxes.
' Ricevi_Stato uses Timer_pulsante_comando as a busy flag: it enables the timer before talking to
' the device, and the timer's Tick handler clears it about four seconds later, so repeated clicks
' meanwhile only show a wait message. The combo handlers run in the order node, peripheral,
' Dato_H, Dato_L. Each writes its choice into the text box of row azione_sel and refills the next
' combo, so Posiziona_edit_azione must set azione_sel before any combo is used.
Imports System.IO
Imports System.IO.Ports
Imports System
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a command frame for the peripheral in Periferiche_row and sends it on porta_rs232.
    ''' The route comes from Tasto_conn: "Test-Master" first handshakes with a single zero byte, and
    ''' "Test-Nodo" addresses the node directly with a checksummed frame. Any other value sends
    ''' nothing and falls through to cleanup. The reply is checked through Presenza_rs232 and the
    ''' bytes left in Var_instring, then shown with the panel helpers.
    ''' </summary>
    Private Sub Ricevi_Stato()
        ' Any runtime error, such as a missing image file, a missing control or a byte overflow,
        ' shows its description and resumes at CHIUSURE_CP.
        On Error GoTo errore
        ' 101 bytes, indices 0 to 100; the frames below use at most the first 10.
        Dim hex_out(100) As Byte
        Dim cont, nodo As Integer
        Dim stato As String
        Dim Tipo_per_princ As String
        Dim [Mod] As Boolean
        Tipo_per_princ = ""
        ' Outcome code for callers: 0 on success, 10 when the connection or node check fails, 20
        ' when the device does not answer, 30 when the reported type differs.
        cod_mex_error = 0
        Mex_comando.Visible = True
        ' An enabled timer means a command is still in progress, so the whole exchange is skipped
        ' and only the busy message is shown.
        If Timer_pulsante_comando.Enabled = False Then
            Timer_pulsante_comando.Enabled = True
            ' The Tick handler fires after 4000 ms, hides Mex_comando and disables the timer,
            ' which allows the next call.
            Timer_pulsante_comando.Interval = 4000
            nodo = Nodo_selezionato
            stato = "---"
            Picture_connect.Visible = True
            If porta_rs232.IsOpen = False Then porta_rs232.Open()

            [Mod] = False
            ' Periferica_principale maps the row's type to a main type; an empty result means the
            ' row's own Tipo is used as it is.
            Tipo_per_princ = Periferica_principale(Periferiche_row.Item("Tipo"))
            If Tipo_per_princ = "" Then Tipo_per_princ = Periferiche_row.Item("Tipo")
            ' [Mod] is set when the row is the last address of the block the device occupies. For
            ' example, Attuatore 10 with Indirizzi_impiegati 4 gives 10 + 4 - 1 = 13, so only
            ' Numero 13 sets it.
            If Tipo_per_princ = "SIC-ELMO" Or Tipo_per_princ = "F-PRINT" Or Tipo_per_princ = "AKITA08" Then
                If Periferiche_row.Numero = Periferiche_row.Attuatore + Indirizzi_impiegati(Tipo_per_princ) - 1 Then
                    [Mod] = True
                End If
            End If
            ' IN-06 accepts either of the last two addresses of its block. With Attuatore 10 and 6
            ' addresses, Numero 14 or 15 sets [Mod].
            If Tipo_per_princ = "IN-06" Then
                If Periferiche_row.Numero = Periferiche_row.Attuatore + Indirizzi_impiegati(Tipo_per_princ) - 2 Or Periferiche_row.Numero = Periferiche_row.Attuatore + Indirizzi_impiegati(Tipo_per_princ) - 1 Then
                    [Mod] = True
                End If
            End If
            Select Case Tasto_conn
                Case "Test-Master"
                    ' These main types cannot be tested through the master, so the branch stops
                    ' before anything is written.
                    If Tipo_per_princ = "AL1NODO" Or Tipo_per_princ = "AL2NODO" Or Tipo_per_princ = "AL3NODO" Or Tipo_per_princ = "AL4NODO" Or Tipo_per_princ = "IRIDE" Then
                        MessaggioComunicazione("Azione non consentita !!! ", False, True, 2000)
                        GoTo CHIUSURE_CP
                    End If
                    ' Handshake: a single 0 byte is sent, and the reply must start with 250, 3 in
                    ' Var_instring.
                    hex_out(0) = 0
                    porta_rs232.Write(hex_out, 0, 1)
                    If Presenza_rs232(3, 10) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", False, True, 2000)
                        cod_mex_error = 10
                        GoTo CHIUSURE_CP
                    End If
                    If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", False, True, 2000)
                        cod_mex_error = 10
                        GoTo CHIUSURE_CP
                    End If

                    ' Pre-fills the whole buffer with 255, so any byte a frame does not set stays
                    ' 255.
                    For cont = 0 To 100
                        hex_out(cont) = 255
                    Next
                    Mex_comando.Text = "In Esecuzione !!!"
                    ' Only SIC-ELMO and AKITA08 at their [Mod] address use the 8-byte unit frame.
                    ' F-PRINT and IN-06 can set [Mod] but still take the 10-byte frame in the Else
                    ' branch.
                    If (Tipo_per_princ = "SIC-ELMO" Or Tipo_per_princ = "AKITA08") And [Mod] = True Then
                        ' Frame layout: 253, length, 250, command 200, node, peripheral number,
                        ' 250, 255. Byte 1 equals the number of bytes written, 8 here and 10 in
                        ' the other frame.
                        hex_out(0) = 253
                        hex_out(1) = 8
                        hex_out(2) = 250
                        hex_out(3) = 200
                        hex_out(4) = nodo
                        hex_out(5) = Periferiche_row.Numero
                        hex_out(6) = 250
                        hex_out(7) = 255

                        Dim style_p As String
                        Dim p1_a As String = "---"
                        Dim p2_a As String = "---"
                        Dim p3_a As String = "---"
                        Dim p4_a As String = "---"
                        Dim p5_a As String = "---"
                        Dim p6_a As String = "---"
                        Dim p7_a As String = "---"
                        Dim p8_a As String = "---"

                        style_p = Periferiche_row.Tipo
                        ' Stale input is dropped first, so Presenza_rs232 and Var_instring see
                        ' only the reply to this frame.
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(hex_out, 0, 8)
                        If Presenza_rs232(38, 15) = False Then
                            MessaggioComunicazione("La Centrale non Risponde !!! Riprovare", True, True, 2000)
                            cod_mex_error = 20
                            GoTo CHIUSURE_CP
                        End If
                        Dim tipo_ce As String
                        tipo_ce = "----"
                        ' tipo_ce starts as "----", and whatever it holds after the call is shown
                        ' in Centrale_tipo.
                        mostra_parametri_dati_elmo_master(tipo_ce)
                        Centrale_tipo.Text = tipo_ce
                        ' The icon control is found by the name "Icona" plus the row ID. If no
                        ' direct child of the form has that name, Controls returns Nothing and the
                        ' next line raises an error handled by the error label.
                        Dim nome_stringa As String = "Icona" & Format(Periferiche_row.ID_Periferiche, "") ''''Carico nel form la stringa della periferica
                        Dim nome_ogg As Control
                        nome_ogg = Me.Controls(nome_stringa)
                        ' The image path is the current directory, then /Resources/, then the name
                        ' from Immag_Periferiche, then "ON.png". The file must exist there, or the
                        ' error handler runs.
                        nome_ogg.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "ON.png")

                        Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "ON.png")

                        ' Loads the alarm panel data before showing the panel.
                        Load_Pannello_Allarmi()
                        Pannello_allarmi()
                    Else
                        ' Frame layout: 253, length 10, 250, command 110, node, 30, node again,
                        ' peripheral number, 250, 255.
                        hex_out(0) = 253
                        hex_out(1) = 10
                        hex_out(2) = 250
                        hex_out(3) = 110
                        hex_out(4) = nodo
                        hex_out(5) = 30
                        hex_out(6) = nodo
                        hex_out(7) = Periferiche_row.Numero
                        hex_out(8) = 250
                        hex_out(9) = 255

                        Dim style_p As String
                        Dim p1_a As String = "---"
                        Dim p2_a As String = "---"
                        Dim p3_a As String = "---"
                        Dim p4_a As String = "---"
                        Dim p5_a As String = "---"
                        Dim p6_a As String = "---"
                        Dim p7_a As String = "---"
                        Dim p8_a As String = "---"

                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(hex_out, 0, 10)
                        style_p = Periferiche_row.Tipo
                        ' When there is no reply, the panel is still drawn with the "---"
                        ' placeholders and False, so stale values are not left on screen.
                        If Presenza_rs232(8, 10) = False Then
                            MessaggioComunicazione("La periferica non Risponde !!! Riprovare", True, True, 2000)
                            Pannello_Periferiche_avanzato(style_p, p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a, Periferiche_row.Descrizione, False)
                            cod_mex_error = 20
                            GoTo CHIUSURE_CP
                        Else
                            mostra_paramaetri_periferica(p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a)
                            Pannello_Periferiche_avanzato(style_p, p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a, Periferiche_row.Descrizione, True)
                        End If
                    End If
                    ' Reached by both inner branches only when neither jumped to CHIUSURE_CP.
                    MessaggioComunicazione("Connessione riuscita! OK ", False, True, 2000)
                Case "Test-Nodo"
                    ' Besides the main types, REL1NODO and REL2NODO are refused here; they are
                    ' compared with the raw Tipo of the row rather than with Tipo_per_princ.
                    If Tipo_per_princ = "AL1NODO" Or Tipo_per_princ = "AL2NODO" Or Tipo_per_princ = "AL3NODO" Or Tipo_per_princ = "AL4NODO" Or Periferiche_row.Tipo = "REL1NODO" Or Periferiche_row.Tipo = "REL2NODO" Or Tipo_per_princ = "IRIDE" Then
                        MessaggioComunicazione("Azione non consentita !!! ", False, True, 2000)
                        GoTo CHIUSURE_CP
                    End If
                    If Presenza_rs232_nodo(Nodo_selezionato) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 2000)
                        cod_mex_error = 10
                        GoTo CHIUSURE_CP
                    End If
                    ' The node check expects the reply to start with the node number followed by
                    ' 4.
                    If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                        MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True, 2000)
                        cod_mex_error = 10
                        GoTo CHIUSURE_CP
                    End If

                    Dim style_p As String
                    Dim p1_a As String = "---"
                    Dim p2_a As String = "---"
                    Dim p3_a As String = "---"
                    Dim p4_a As String = "---"
                    Dim p5_a As String = "---"
                    Dim p6_a As String = "---"
                    Dim p7_a As String = "---"
                    Dim p8_a As String = "---"

                    ' Disables the send label and resets the advanced parameter labels before the
                    ' new read, so a failed read leaves "---" rather than old data.
                    Label_1_invio_avanz.BackColor = Color.Silver
                    Label_1_invio_avanz.Enabled = False
                    Label_Parametro2A.Text = "---"
                    Label_Parametro3A.Text = "---"
                    Label_Parametro4A.Text = "---"
                    Label_Parametro5A.Text = "---"
                    Label_Parametro6A.Text = "---"
                    Label_Parametro7A.Text = "---"



                    Mex_comando.Text = "In Esecuzione !!!"
                    Dim i As Integer
                    Dim checksom As Byte
                    checksom = 0
                    ' Direct frame: node, 5, 110, peripheral number, then the XOR of those four
                    ' bytes. For node 3 and Numero 12: 3 xor 5 = 6, 6 xor 110 = 104, 104 xor 12 =
                    ' 100, so byte 4 is 100. A Numero above 255 overflows the Byte and goes to the
                    ' error handler.
                    hex_out(0) = Nodo_selezionato
                    hex_out(1) = 5
                    hex_out(2) = 110
                    hex_out(3) = Periferiche_row.Item("Numero")
                    For i = 0 To 3
                        checksom = checksom Xor hex_out(i)
                    Next
                    hex_out(4) = checksom
                    style_p = Periferiche_row.Tipo
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(hex_out, 0, 5)
                    ' The unit case waits for a longer reply (36) than a plain peripheral (8)
                    ' before reading its data.
                    If (Tipo_per_princ = "SIC-ELMO" Or Tipo_per_princ = "AKITA08") And [Mod] = True Then
                        If Presenza_rs232(36, 10) = False Then
                            MessaggioComunicazione("La Centrale non Risponde !!! Riprovare", True, True, 2000)
                            cod_mex_error = 20
                            GoTo CHIUSURE_CP
                        End If
                        Dim tipo_ce As String
                        tipo_ce = "----"
                        mostra_parametri_dati_elmo_nodo(tipo_ce)
                        Centrale_tipo.Text = tipo_ce
                        Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "ON.png")
                        Load_Pannello_Allarmi()
                        Pannello_allarmi()
                    Else
                        If Presenza_rs232(8, 5) = False Then
                            MessaggioComunicazione("La periferica non Risponde !!! Riprovare", True, True, 2000)
                            Pannello_Periferiche_avanzato(style_p, p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a, Periferiche_row.Descrizione, False)
                            cod_mex_error = 20
                            GoTo CHIUSURE_CP
                        End If
                        Dim Type_id As String
                        ' Only the low six bits of reply byte 6 carry the type code. For example,
                        ' 69 (0x45) And 0x3F gives 5, which is converted to a type name and
                        ' compared with the expected main type.
                        Type_id = converti_tipo_periferica_stringa(Var_instring(6) And &H3F)
                        If Type_id = Tipo_per_princ Then
                            mostra_paramaetri_periferica(p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a)
                            Pannello_Periferiche_avanzato(style_p, p1_a, p2_a, p3_a, p4_a, p5_a, p6_a, p7_a, p8_a, Periferiche_row.Descrizione, True)
                            Imag_par1.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "ON.png")
                            MessaggioComunicazione("Connessione riuscita! OK ", False, True, 2000)
                        Else
                            ' On a mismatch, the detected type is shown for 3000 ms and no
                            ' parameters are displayed.
                            MessaggioComunicazione("Il Tipo Periferica Interrogata non Coincide !!! Il Tipo rilevato è " & Type_id, True, True, 3000)
                            cod_mex_error = 30
                        End If
                    End If
            End Select

        Else
            Mex_comando.Text = "Attendere Sistema Occupato !!"
        End If
CHIUSURE_CP:
        ' The port is closed and the indicators hidden only when the timer is no longer enabled;
        ' while it is still running, they stay as they are.
        If Timer_pulsante_comando.Enabled = False Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
            Picture_connect.Visible = False
            Mex_comando.Visible = False
        End If
        Exit Sub
errore:
        ' Shows the error and continues at the same cleanup as a normal exit.
        MsgBox(Err.Description)
        Resume CHIUSURE_CP
    End Sub
    ''' <summary>
    ''' Ends the busy period that Ricevi_Stato started and hides its status message.
    ''' </summary>
    Private Sub Timer_pulsante_comando_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer_pulsante_comando.Tick
        On Error GoTo errore
        Mex_comando.Visible = False
        Timer_pulsante_comando.Enabled = False
CHIUSURE_TO:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume CHIUSURE_TO
    End Sub
    ''' <summary>
    ''' Exit is refused while icon edits or the icon list are still open. Otherwise, if the form is
    ''' online, the port is closed, Serial_temp and Tasto_conn are cleared and stati_off_line is set
    ''' to True before the form is disposed and closed.
    ''' </summary>
    Private Sub Esci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Esci.Click
        On Error GoTo causerr
        If Modifica_icona = True Or Immag_Modifica_icona = True Or Elenco_Icone_open = True Then
            MessaggioComunicazione("Operazione Annullata Salva le modifiche !!!!", False, True, 2000)
        Else

            If stati_off_line = False Then
                If (porta_rs232.IsOpen = True) Then porta_rs232.Close()
                Serial_temp(0) = ""
                Serial_temp(1) = ""
                Tasto_conn = ""
                stati_off_line = True ''''Disabilita ogni possibilita di azione su FORM periferiche
            End If
            Dispose()
            Close()
        End If
closeupp:

        Exit Sub
causerr:
        MsgBox(Err.Description)
        Resume closeupp
    End Sub
    Private Sub Esci_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esci.MouseEnter
        ' The hover image is read from disk on each enter and leave, so EsciR.png and EsciN.png
        ' must be in Resources.
        Esci.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & "EsciR.png")
    End Sub
    Private Sub Esci_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esci.MouseLeave
        Esci.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & "EsciN.png")
    End Sub
    Private Sub Chiudi_pannello_sic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi_pannello_sic.Click
        On Error GoTo causerr
        ' Hides the alarm panel without changing its contents.
        Panel_Allarmi.Visible = False
closeu:
        Exit Sub
causerr:
        MsgBox(Err.Description)
        Resume closeu
    End Sub
    Private Sub Chiudi_pannello_periferica_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi_pannello_periferica.Click
        On Error GoTo causerr
        ' Both peripheral panel variants are hidden, whichever one was shown.
        Panel_Periferiche1.Visible = False
        Panel_Periferiche7.Visible = False

closeup:
        Exit Sub
causerr:
        MsgBox(Err.Description)
        Resume closeup
    End Sub
    ''' <summary>
    ''' Both buttons run the same exchange; which route is used depends on Tasto_conn.
    ''' </summary>
    Private Sub Ricevi_invia_periferiche_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ricevi_invia_periferiche.Click
        Ricevi_Stato()
    End Sub
    Private Sub Ricevi_invia_allarmi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ricevi_invia_allarmi.Click
        Ricevi_Stato()
    End Sub
    ''' <summary>
    ''' First step of the combo chain. It recolours the ten arrow buttons so only the azione_sel row
    ''' is red and enabled. Then it loads the peripherals present on the chosen node, writes the
    ''' node name into that row, clears the row's peripheral and data boxes and refills the
    ''' peripheral combo.
    ''' </summary>
    Private Sub Nodo_edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Nodo_edit1.SelectedIndexChanged
        On Error GoTo errore
        Dim table_edit_period As New DatiDataSet.PerifericheDataTable
        Dim table_edit_nodo As New DatiDataSet.PerifericheDataTable

        Dim Text_nodo() As TextBox
        Dim Text_periferica() As TextBox
        Dim Text_Dato_H() As TextBox
        Dim Text_Dato_L() As TextBox
        Dim Button_freccie_az() As Button
        Dim bound_source As New BindingSource


        ' Index i of each array is row i + 1 on the form, so azione_sel must be in 0 to 9 or the
        ' indexing raises an error.
        Button_freccie_az = New Button() {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}

        Text_nodo = New TextBox() {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Text_periferica = New TextBox() {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Text_Dato_H = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Text_Dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        Dim p_index As Integer
        For p_index = 0 To 9
            If azione_sel = p_index Then
                Button_freccie_az(p_index).BackColor = Color.Red
                Button_freccie_az(p_index).Enabled = True
            Else
                Button_freccie_az(p_index).BackColor = Color.Gray
                Button_freccie_az(p_index).Enabled = False
            End If

        Next
        ' The arrows are recoloured even when nothing is selected; only the data step is skipped.
        If Nodo_edit1.SelectedIndex < 0 Then Exit Sub ''''Non fare nulla se l'oggetto non è selezionato
        ' Both queries use Col4 of the selected item as the node key.
        table_edit_period = PerifericheTableAdapter.Periferiche_Presenti_Nodo(Nodo_edit1.SelectedItem.Col4)
        table_edit_nodo = PerifericheTableAdapter.Get_Periferiche_Raggruppate_Tipo(Nodo_edit1.SelectedItem.Col4)

        Text_nodo(azione_sel).Text = Nodo_edit1.SelectedItem.Col2
        Text_periferica(azione_sel).Text = ""
        Text_Dato_H(azione_sel).Text = ""
        Text_Dato_L(azione_sel).Text = ""
        ' The handler is detached while the combo is refilled, so the refill does not fire
        ' Periferica_Edit1_SelectedIndexChanged and overwrite the row; it is attached again
        ' afterwards.
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        Prepara_Rotolo_Periferiche(Nodo_edit1, Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1,
                                   table_edit_period, table_edit_nodo, bound_source)
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
    ''' <summary>
    ''' Second step: it writes Col3 of the chosen peripheral into row azione_sel, clears the two
    ''' data boxes that depend on it and refills Dato_H_Edit1.
    ''' </summary>
    Private Sub Periferica_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Periferica_Edit1.SelectedIndexChanged
        On Error GoTo errore
        Dim Text_periferica() As TextBox
        Dim Text_Dato_H() As TextBox
        Dim Text_Dato_L() As TextBox
        Text_periferica = New TextBox() {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        Text_Dato_H = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Text_Dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Periferica_Edit1.SelectedIndex = -1 Then Exit Sub ''''Non fare nulla se l'oggetto non è selezionato
        ' Detached for the same reason as in the node handler: refilling Dato_H must not write
        ' into the row.
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        Text_periferica(azione_sel).Text = Periferica_Edit1.SelectedItem.Col3
        Text_Dato_H(azione_sel).Text = ""
        Text_Dato_L(azione_sel).Text = ""
        Prepara_Rotolo_Dato_H(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1)
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
    ''' <summary>
    ''' Third step: it writes Col1 into the row's Dato_H box, clears Dato_L and refills Dato_L_Edit1
    ''' from table_periferiche_modulo.
    ''' </summary>
    Private Sub Dato_H_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_H_Edit1.SelectedIndexChanged
        On Error GoTo errore
        Dim Text_Dato_H() As TextBox
        Dim Text_Dato_L() As TextBox
        Text_Dato_H = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        Text_Dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Dato_H_Edit1.SelectedIndex = -1 Then Exit Sub ''''Non fare nulla se l'oggetto non è selezionato
        Text_Dato_H(azione_sel).Text = Dato_H_Edit1.SelectedItem.Col1
        Text_Dato_L(azione_sel).Text = ""
        RemoveHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged
        Prepara_Rotolo_Dato_L(Periferica_Edit1, Dato_H_Edit1, Dato_L_Edit1, table_periferiche_modulo)
        AddHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged
chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
    ''' <summary>
    ''' Last step: it only writes Col1 of the chosen Dato_L into the row, because nothing depends on
    ''' it.
    ''' </summary>
    Private Sub Dato_L_Edit1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dato_L_Edit1.SelectedIndexChanged
        On Error GoTo errore
        Dim Text_Dato_L() As TextBox
        Text_Dato_L = New TextBox() {Text_dato_L_1, Text_dato_L_2, Text_dato_L_3, Text_dato_L_4, Text_dato_L_5, Text_dato_L_6, Text_dato_L_7, Text_dato_L_8, Text_dato_L_9, Text_dato_L_10}
        If Dato_L_Edit1.SelectedIndex = -1 Then Exit Sub ''''Non fare nulla se l'oggetto non è selezionato
        Text_Dato_L(azione_sel).Text = Dato_L_Edit1.SelectedItem.Col1
chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
    ''' <summary>
    ''' Handles Button_Azioni despite its name and delegates the work to Modulo_Azioni.
    ''' </summary>
    Private Sub Button_Aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azioni.Click
        On Error GoTo errore
        Modulo_Azioni()
chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
    ''' <summary>
    ''' Selects action row tasto (0 to 9) for editing. It stores tasto in azione_sel and chooses the
    ''' mode: "Salva" when the row's node, peripheral and Dato_H boxes are all empty, otherwise
    ''' "Elimina". Then it colours the arrows and moves the edit controls onto that row.
    ''' </summary>
    Public Sub Posiziona_edit_azione(ByVal tasto As Integer)
        On Error GoTo errore
        Dim Button_freccie_az() As Button
        Dim Text_nodo() As TextBox
        Dim Text_periferica() As TextBox
        Dim text_datoH() As TextBox
        Dim Tabel_azione(9) As Integer
        azione_sel = tasto

        azione_edit = ""
        Button_freccie_az = New Button() {Button_AZ1, Button_AZ2, Button_AZ3, Button_AZ4, Button_AZ5, Button_AZ6, Button_AZ7, Button_AZ8, Button_AZ9, Button_AZ10}
        Text_nodo = New TextBox() {Text_nodo_1, Text_nodo_2, Text_nodo_3, Text_nodo_4, Text_nodo_5, Text_nodo_6, Text_nodo_7, Text_nodo_8, Text_nodo_9, Text_nodo_10}
        Text_periferica = New TextBox() {Text_perif_1, Text_perif_2, Text_perif_3, Text_perif_4, Text_perif_5, Text_perif_6, Text_perif_7, Text_perif_8, Text_perif_9, Text_perif_10}
        text_datoH = New TextBox() {Text_dato_H_1, Text_dato_H_2, Text_dato_H_3, Text_dato_H_4, Text_dato_H_5, Text_dato_H_6, Text_dato_H_7, Text_dato_H_8, Text_dato_H_9, Text_dato_H_10}
        ' Dato_L is not checked, so a row with only a Dato_L value still counts as empty.
        If Len(Text_nodo(tasto).Text) = 0 And Len(Text_periferica(tasto).Text) = 0 And Len(text_datoH(tasto).Text) = 0 Then
            Modifica_Elim_Azione.Visible = False
            Nodo_edit1.Enabled = True
            azione_edit = "Salva"
            Sal_Elim_Azione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & "Save.bmp")
        Else
            Modifica_Elim_Azione.Visible = True
            ' An occupied row locks all four combos; only the node combo is enabled again, and
            ' only for an empty row.
            Nodo_edit1.Enabled = False
            Periferica_Edit1.Enabled = False
            Dato_H_Edit1.Enabled = False
            Dato_L_Edit1.Enabled = False
            azione_edit = "Elimina"
            Sal_Elim_Azione.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/" & "Delete.png")
        End If
        ' For whole numbers, both tests together just mean tasto > azione_max. In that case
        ' azione_sel and the mode are already set, but the arrows and controls are not moved.
        If (tasto > azione_max) And (tasto - azione_max >= 1) Then
            Exit Sub

        End If
        Dim p_index As Integer
        ' The selected row is red. Rows up to azione_max are green and clickable. Later rows are
        ' gray and disabled.
        For p_index = 0 To 9

            If tasto = p_index Then
                Button_freccie_az(p_index).BackColor = Color.Red
                Button_freccie_az(p_index).Enabled = True
            Else
                If p_index <= azione_max Then
                    Button_freccie_az(p_index).BackColor = Color.Green
                    Button_freccie_az(p_index).Enabled = True
                Else
                    Button_freccie_az(p_index).BackColor = Color.Gray
                    Button_freccie_az(p_index).Enabled = False
                End If
            End If
            ' Row height is 30 px from y = 72: row 0 is at 72, row 3 at 162 and row 9 at 342.
            Tabel_azione(p_index) = 72 + p_index * (30)

        Next
        Nodo_edit1.Location = New System.Drawing.Point(171, Tabel_azione(tasto))
        Periferica_Edit1.Location = New System.Drawing.Point(380, Tabel_azione(tasto))
        Dato_H_Edit1.Location = New System.Drawing.Point(504, Tabel_azione(tasto))
        Dato_L_Edit1.Location = New System.Drawing.Point(634, Tabel_azione(tasto))
        ' The two action buttons sit 4 px higher than the combos on the same row.
        Sal_Elim_Azione.Location = New System.Drawing.Point(663, Tabel_azione(tasto) - 4)
        Modifica_Elim_Azione.Location = New System.Drawing.Point(693, Tabel_azione(tasto) - 4)

chiudierrore:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume chiudierrore
    End Sub
End Class
