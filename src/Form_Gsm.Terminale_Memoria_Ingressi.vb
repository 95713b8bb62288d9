Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the Red member is used in this code, where Azzera_Memoria_Totale passes it to
    ''' ChangeProgBarColor. The numeric values go through as they are, so changing them changes what
    ''' that call receives.
    ''' </summary>
    Public Enum ProgressBarColor As Integer
        Red = 2
        Yellow = 3
        Green = 1
    End Enum

    ''' <summary>
    ''' The signature matches AddText, so a delegate of this type can carry text read on the serial
    ''' port thread over to the form's thread through Invoke.
    ''' </summary>
    Delegate Sub DelegateAddText(ByVal testo As String)

    Private mouseOffset As Point
    Dim tabella_setup As DataTable
    Dim tabella_OUT As DataTable
    Dim tabella_admin As DataTable
    Dim tabella_gestori As DataTable
    Dim tabella_mex_service As DataTable
    Dim tabella_mex_azioni_interne As DataTable
    Dim tabella_orario_accessi As DataTable
    Dim Tab_DBase_temporanee As DataTable
    Dim button_val_sett As Integer
    Dim TimerREC As Integer
    Dim Intestazione_passa As String
    Dim numero_Tel_passa As String
    Dim numero_passa As String
    Dim modifica_etichette_sic_settori As Boolean
    Dim terminale_key As Boolean

    <System.Runtime.InteropServices.DllImport("winmm.dll", EntryPoint:="mciSendString")> _
    Private Shared Function mciSendString(ByVal comand As String, ByVal buffer As String, _
     ByVal buffersize As Integer, ByVal hwndcallBack As IntPtr) As Integer
    End Function

    Public Declare Auto Function SendMessage Lib "user32.dll" ( _
        ByVal hWnd As IntPtr, ByVal msg As Integer, _
        ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Writes two consecutive bytes, so the array must have room at posizione + 1. The date part of
    ''' ora_giorno is ignored. For example, 07:45 stores 7 at posizione and 45 at posizione + 1.
    ''' Hour (0-23) and minute (0-59) always fit in a byte.
    ''' </summary>
    Private Sub Inserisci_giorno_profilo(ByRef stringa_da_inviare() As Byte, ByVal posizione As Integer, ByVal ora_giorno As Date)
        ' Hour first, then minute.
        stringa_da_inviare(posizione) = CType(ora_giorno.Hour, Byte)
        stringa_da_inviare(posizione + 1) = CType(ora_giorno.Minute, Byte)
    End Sub

#Region "Terminale RS232"

    ''' <summary>
    ''' Puts the form in terminal mode (the inverse is in Movimenti_SelectedIndexChanged): the
    ''' module's answers to the AT commands are shown in Terminale.
    ''' </summary>
    Private Sub Open_Finestra_Button_RS232()
        ' The red back colour doubles as the terminal-mode flag. Because of it, a second call does
        ' not attach porta_rs232_DataReceived a second time.
        If Button_RS232.BackColor <> Color.Red Then
            Button_RS232.BackColor = Color.Red
            GroupBox_gestori.Enabled = False
            GroupBox_ID.Enabled = False
            AddHandler porta_rs232.DataReceived, AddressOf porta_rs232_DataReceived
        End If
    End Sub

    ''' <summary>
    ''' Invoke blocks the port thread until the text has been appended. When rx_terminale is False
    ''' the incoming bytes stay in the port buffer for presenza_rs232 to read.
    ''' </summary>
    Private Sub porta_rs232_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs)
        ' Runs on the port's thread; while a binary exchange is running the bytes are left to it.
        If rx_terminale Then Invoke(MethodDelegateAddText, porta_rs232.ReadExisting())
    End Sub

    Private Sub AddText(ByVal testo As String)
        Terminale.AppendText(testo)
    End Sub

    ''' <summary>
    ''' Sends the operator query AT+COPS? to the module. No reply is read here: the answer reaches
    ''' Terminale later through porta_rs232_DataReceived, once rx_terminale is True again.
    ''' </summary>
    Private Sub Operatore_INUSO()
        On Error GoTo errore
        Open_Finestra_Button_RS232()
        MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 5000)
        ' The flag is cleared before the discard and the write. This keeps the handler from
        ' echoing stale bytes, and it is set again only after the command has been sent.
        rx_terminale = False
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        ' Dropping unread bytes makes Terminale show only the reply to this command.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write("at+cops?" & vbCr)
        rx_terminale = True
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

#End Region

    Private Sub IP_Port_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Button_salva_rete.Visible = True
    End Sub

    Private Sub Pin_blutooth_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Button_salva_rete.Visible = True
    End Sub

    ''' <summary>
    ''' Sends one frame and waits for risposta bytes in Var_instring, over TCP or the serial port
    ''' as chosen by Serial_temp(0).
    ''' </summary>
    Private Function Scambia_Frame_Gsm(ByVal Testo() As Byte, ByVal lunghezza As Integer, ByVal risposta As Integer) As Boolean
        ' Clearing rx_terminale hands the incoming bytes to the binary reader rather than the
        ' terminal handler. The flag is not set back here, so the terminal stays silent until
        ' Operatore_INUSO sets it again.
        rx_terminale = False
        ' The TCP path writes without clearing any pending input, while the serial path discards
        ' its input buffer first.
        If Serial_temp(0) = "TCP" Then
            NetStream.Write(Testo, 0, lunghezza)
            Return leggi_socket_TCP(risposta, 2000)
        End If
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Testo, 0, lunghezza)
        Return presenza_rs232(risposta, 2)
    End Function

    ''' <summary>
    ''' Reads or writes the apparatus ID (one byte at FE40) or the serial number (16 characters at
    ''' FE80) of the module memory. Richiesta: "Leggi-ID", "Scrivi-ID", "Leggi-SERIAL",
    ''' "Scrivi-SERIAL".
    ''' </summary>
    Private Sub ID_APPARATO(ByVal Richiesta As String)
        On Error GoTo errore
        Dim Testo(21) As Byte
        Dim x As Integer
        Dim id_app As Boolean = Richiesta.EndsWith("-ID")

        ' Frame header, as the code fills it: byte 0 is 200 (&HC8, the node address), byte 1 the
        ' total frame length, byte 2 the operation (1 read, 2 write), bytes 3-4 the memory address
        ' high and low, and byte 5 the byte count. The ID uses address FE40 and the serial FE80.
        Testo(0) = 200 : Testo(3) = &HFE : Testo(4) = If(id_app, &H40, &H80)
        If Richiesta.StartsWith("Leggi") Then
            ' A read asks for 64 bytes, and the expected reply of 66 bytes is those 64 after a
            ' 2-byte header. So Var_instring(2) is the first memory byte and the serial starts at
            ' that same index.
            Testo(1) = 6 : Testo(2) = 1 : Testo(5) = 64
            If Not Scambia_Frame_Gsm(Testo, 6, 66) Then GoTo non_connesso
            If id_app Then
                ' An erased cell (255) means no ID assigned.
                TextBox_ID_APP_2.Text = If(Var_instring(2) = 255, "0", Format(Var_instring(2), ""))
            Else
                TextBox_serial.Text = Converi_Stringa_Rs232(2, 17)
            End If
        Else
            ' Val returns 0 for non-numeric text, so empty or invalid text is rejected as well.
            ' 255 is excluded because the read shows an erased 255 cell as 0.
            If id_app And (Val(TextBox_ID_App.Text) < 1 Or Val(TextBox_ID_App.Text) > 254) Then
                MessaggioComunicazione("ID Apparato non valido (1-254)", True, True, 3000)
                Exit Sub
            End If
            ' The write frame is 22 bytes: 6 of header plus 16 of data, with a count of 16. The
            ' module answers with a 3-byte acknowledgement.
            Testo(1) = 22 : Testo(2) = 2 : Testo(5) = 16
            ' The data area is first filled with 255, the erased value. An ID write therefore
            ' leaves the 15 bytes after the ID erased, and a serial shorter than 16 characters is
            ' padded with 255.
            For x = 6 To 21 : Testo(x) = 255 : Next
            If id_app Then
                Testo(6) = Val(TextBox_ID_App.Text)
            Else
                ' Characters beyond the sixteenth are dropped. For example, "AB12" writes 65 66 49
                ' 50 followed by twelve 255 bytes.
                For x = 0 To Math.Min(Len(TextBox_serial.Text), 16) - 1
                    Testo(x + 6) = Asc(TextBox_serial.Text.Chars(x))
                Next
            End If
            If Not Scambia_Frame_Gsm(Testo, 22, 3) Then GoTo non_connesso
            ' The written ID is echoed into TextBox_ID_APP_2, the box that a read fills, so both
            ' show the same value without a second read.
            If id_app Then TextBox_ID_APP_2.Text = Format(Testo(6), "")
            MessaggioComunicazione("Scrittura eseguita !", False, True, 3000)
        End If
fine:
        Exit Sub
non_connesso:
        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
        Exit Sub
errore:
        ' Errors 5 and 57 are treated as a lost link and close every channel. Any other error is
        ' only shown.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume fine
    End Sub

    ''' <summary>
    ''' Erases the whole module memory (0000-FFFF) by writing 255 in 64-byte frames; Stop ends it.
    ''' </summary>
    Private Sub Azzera_Memoria_Totale()
        On Error GoTo errore
        Dim Testo(69) As Byte
        Dim indirizzo As Integer

        ' The default button is No, so pressing Enter cancels the erase.
        If MsgBox("Attenzione !! Azzeramento totale memoria modulo gsm.  Vuoi continuare ?", vbYesNo + vbQuestion + vbDefaultButton2, "Decidi") = vbNo Then Exit Sub
        ' Exit stays disabled for the whole erase. Every exit path goes through fine, which
        ' re-enables it, including the error path through Resume fine.
        Esci.Enabled = False
        ChangeProgBarColor(Barra_Azzera, ProgressBarColor.Red)
        Barra_Azzera.Value = 0
        Barra_Azzera.Visible = True
        Button_Stop_Sistema.Visible = True
        ' Each frame is 70 bytes, a 6-byte header plus 64 bytes of 255. The header and data are
        ' built once; only the address bytes change per frame.
        Testo(0) = 200 : Testo(1) = 70 : Testo(2) = 2 : Testo(5) = 64
        For indirizzo = 6 To 69 : Testo(indirizzo) = 255 : Next
        ' The loop covers 1024 frames at 0, 64, 128 … &HFFC0, and the last one covers FFC0-FFFF.
        For indirizzo = 0 To &HFFC0 Step 64
            ' The address is split into high and low bytes. For example, &HFFC0 gives 255 and 192,
            ' and &HFE40 gives 254 and 64.
            Testo(3) = indirizzo \ 256
            Testo(4) = indirizzo Mod 256
            If Not Scambia_Frame_Gsm(Testo, 70, 3) Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                GoTo fine
            End If
            Aggiorna_Barra(Barra_Azzera, 0, 100, indirizzo, &HFFC0)
            ' Stop_txrx is checked only after a frame has been acknowledged, so a stop takes
            ' effect between frames and never in the middle of one.
            If Stop_txrx Then GoTo fine
        Next
        MessaggioComunicazione("Memoria modulo gsm azzerata !", False, True, 3000)
fine:
        ' The flag is reset on every exit, so the next erase does not stop at its first frame.
        Stop_txrx = False
        Button_Stop_Sistema.Visible = False
        Barra_Azzera.Visible = False
        Esci.Enabled = True
        Exit Sub
errore:
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume fine
    End Sub

    ''' <summary>
    ''' Shows the 18-byte test frame (C8 17 C8, 12 data bytes, C8 C8 C8): bytes 3-10 the eight
    ''' inputs, 11-12 the two outputs (0 = rest/off), 13 mains and 14 battery (0 = no fault).
    ''' Excluded inputs keep their colour.
    ''' </summary>
    Private Sub Test_consol()
        Dim spia() As Button = {Spia_1_on, Spia_2_on, Spia_3_on, Spia_4_on, Spia_5_on, Spia_6_on, Spia_7_on, Spia_8_on}
        Dim n As Integer
        For n = 0 To 7
            ' tabella_IN needs at least eight rows in input order. An excluded input keeps
            ' whatever colour it already had, and 0 in its byte shows green.
            If tabella_IN.Rows(n).Item("Escluso") = False Then spia(n).BackColor = If(Var_instring(3 + n) = 0, Color.Green, Color.Red)
        Next
        Attiva_Uscita_1.BackColor = If(Var_instring(11) = 0, Color.Gray, Color.Red)
        Attiva_Uscita_2.BackColor = If(Var_instring(12) = 0, Color.Gray, Color.Red)
        Label_Presenza_Rete.Text = If(Var_instring(13) = 0, "Presente", "Assente")
        ' Each call loads the image again from the Resources folder under the current working
        ' directory.
        Picture_presa.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & If(Var_instring(13) = 0, "/Resources/presa220ON.png", "/Resources/presa220OFF.png"))
        Label_Batteria.Text = If(Var_instring(14) = 0, "OK", "Bassa")
        PictureBatteria.BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & If(Var_instring(14) = 0, "/Resources/BatteriaON.png", "/Resources/BatteriaOFF.png"))
    End Sub

    ''' <summary>
    ''' Applies one edit of input Canale (1-8) to its tabella_IN row and redraws that input as
    ''' Load_IN_OUT does; GroupBox1..8.Leave saves it. ESCLUDI, ON and OFF toggle Escluso,
    ''' Abilita_mex_on and Abilita_mex_off; TIPOMEX, SETTORE and PREALLARM copy the controls;
    ''' INGRESSO-COM/BIL/ANA set the input type and reset Preallarme.
    ''' </summary>
    Private Sub Modifica_Campi_Ingressi(ByVal Canale As Integer, ByVal tipo As String)
        On Error GoTo Errore
        ' Canale is 1-based, while the control arrays and tabella_IN rows are 0-based, so Canale 1
        ' uses index 0.
        Dim n As Integer = Canale - 1
        Dim riga As DataRow
        Dim chk_fonia() As CheckBox = {Fonia_1, Fonia_2, Fonia_3, Fonia_4, Fonia_5, Fonia_6, Fonia_7, Fonia_8}
        Dim chk_sms() As CheckBox = {Sms_1, Sms_2, Sms_3, Sms_4, Sms_5, Sms_6, Sms_7, Sms_8}
        Dim chk_out1() As CheckBox = {Uscita1_1, Uscita1_2, Uscita1_3, Uscita1_4, Uscita1_5, Uscita1_6, Uscita1_7, Uscita1_8}
        Dim chk_out2() As CheckBox = {Uscita2_1, Uscita2_2, Uscita2_3, Uscita2_4, Uscita2_5, Uscita2_6, Uscita2_7, Uscita2_8}
        ' Four sector boxes per input: input n, sector s is n * 4 + s.
        Dim chk_set() As CheckBox = {Settore1_1, Settore1_2, Settore1_3, Settore1_4, Settore2_1, Settore2_2, Settore2_3, Settore2_4, _
                                     Settore3_1, Settore3_2, Settore3_3, Settore3_4, Settore4_1, Settore4_2, Settore4_3, Settore4_4, _
                                     Settore5_1, Settore5_2, Settore5_3, Settore5_4, Settore6_1, Settore6_2, Settore6_3, Settore6_4, _
                                     Settore7_1, Settore7_2, Settore7_3, Settore7_4, Settore8_1, Settore8_2, Settore8_3, Settore8_4}
        ' Three type boxes per input, in the order of tipi.
        Dim chk_tipo() As CheckBox = {Commutato_1, Bilanciato_1, Analogico_1, Commutato_2, Bilanciato_2, Analogico_2, _
                                      Commutato_3, Bilanciato_3, Analogico_3, Commutato_4, Bilanciato_4, Analogico_4, _
                                      Commutato_5, Bilanciato_5, Analogico_5, Commutato_6, Bilanciato_6, Analogico_6, _
                                      Commutato_7, Bilanciato_7, Analogico_7, Commutato_8, Bilanciato_8, Analogico_8}
        Dim box_preall() As ComboBox = {Preall_1, Preall_2, Preall_3, Preall_4, Preall_5, Preall_6, Preall_7, Preall_8}
        Dim but_escl() As Button = {BAbil_MEX_ESCL_1, BAbil_MEX_ESCL_2, BAbil_MEX_ESCL_3, BAbil_MEX_ESCL_4, BAbil_MEX_ESCL_5, BAbil_MEX_ESCL_6, BAbil_MEX_ESCL_7, BAbil_MEX_ESCL_8}
        Dim but_on() As Button = {BAbil_MEXON_1, BAbil_MEXON_2, BAbil_MEXON_3, BAbil_MEXON_4, BAbil_MEXON_5, BAbil_MEXON_6, BAbil_MEXON_7, BAbil_MEXON_8}
        Dim but_off() As Button = {BAbil_MEXOFF_1, BAbil_MEXOFF_2, BAbil_MEXOFF_3, BAbil_MEXOFF_4, BAbil_MEXOFF_5, BAbil_MEXOFF_6, BAbil_MEXOFF_7, BAbil_MEXOFF_8}
        Dim spia() As Button = {Spia_1_on, Spia_2_on, Spia_3_on, Spia_4_on, Spia_5_on, Spia_6_on, Spia_7_on, Spia_8_on}
        Dim lab_start() As Label = {SetPar_1, SetPar_2, SetPar_3, SetPar_4, SetPar_5, SetPar_6, SetPar_7, SetPar_8}
        Dim lab_set() As Label = {Set1, Set2, Set3, Set4, Set5, Set6, Set7, Set8}
        Dim lab_nome() As Label = {Test_I1, Test_I2, Test_I3, Test_I4, Test_I5, Test_I6, Test_I7, Test_I8}
        Dim text_tipo() As TextBox = {Text_tipo_1, Text_tipo_2, Text_tipo_3, Text_tipo_4, Text_tipo_5, Text_tipo_6, Text_tipo_7, Text_tipo_8}
        Dim tipi() As String = {"Commutato", "Bilanciato", "Analogico"}
        Dim escluso, abilita, analogico As Boolean
        Dim i As Integer

        ' Every exit, including errors through Resume Fine, reaches Add_cambio_parametri. That
        ' call pairs with this one around the Checked and SelectedIndex changes made below.
        Remuve_cambio_parametri(True)
        riga = tabella_IN.Rows(n)
        Select Case tipo
            Case "ESCLUDI"
                riga("Escluso") = Not riga("Escluso")
            Case "ON"
                riga("Abilita_mex_on") = Not riga("Abilita_mex_on")
            Case "OFF"
                riga("Abilita_mex_off") = Not riga("Abilita_mex_off")
            Case "TIPOMEX"
                riga("Invio_fonia") = chk_fonia(n).Checked
                riga("Invio_Mex") = chk_sms(n).Checked
                riga("Invio_Out1") = chk_out1(n).Checked
                riga("Invio_Out2") = chk_out2(n).Checked
            Case "SETTORE"
                For i = 0 To 3
                    ' Column names are built from the sector number. For example, Canale 3 with
                    ' sector index 1 reads chk_set(9), which is Settore3_2, and writes it to
                    ' column "Settore2".
                    riga("Settore" & Format(i + 1, "")) = chk_set(n * 4 + i).Checked
                Next
            Case "PREALLARM"
                ' The stored value is the list index and not the text, so its meaning depends on
                ' which list is loaded. The value is -1 if nothing is selected.
                riga("Preallarme") = box_preall(n).SelectedIndex
            Case "INGRESSO-COM", "INGRESSO-BIL", "INGRESSO-ANA"
                ' The key's position picks the type name. For example, "INGRESSO-BIL" is at
                ' position 1 and gives "Bilanciato".
                riga("Ingresso_Tipo") = tipi(Array.IndexOf(New String() {"INGRESSO-COM", "INGRESSO-BIL", "INGRESSO-ANA"}, tipo))
                ' Preallarme is reset to 0 because the list is rebuilt with a different meaning:
                ' temperatures for analog inputs, times for the others. Index 0 is "----" in both
                ' lists.
                riga("Preallarme") = 0
                For i = 0 To 2
                    chk_tipo(n * 3 + i).Checked = (riga("Ingresso_Tipo") = tipi(i))
                    chk_tipo(n * 3 + i).ForeColor = If(chk_tipo(n * 3 + i).Checked, Color.Blue, Color.Gray)
                Next
                text_tipo(n).Text = riga("Ingresso_Tipo")
                box_preall(n).Items.Clear()
                If tipo = "INGRESSO-ANA" Then
                    spia(n).Text = "A"
                    lab_start(n).Text = "Set/P"
                    box_preall(n).Items.AddRange(New Object() {"----", "-5°", "0°", "5°", "10°", "20°", "30°", "40°"})
                Else
                    spia(n).Text = ""
                    lab_start(n).Text = "Pr/All"
                    box_preall(n).Items.AddRange(New Object() {"----", "00:10", "00:20", "00:30", "00:40", "00:50", "01:00"})
                End If
                ' Selecting index 0 keeps the combo box in step with the Preallarme value of 0
                ' just stored.
                box_preall(n).SelectedIndex = 0
        End Select

        ' Redraw of the state, as in Load_IN_OUT.
        escluso = riga("Escluso")
        analogico = (riga("Ingresso_Tipo").ToString = "Analogico")
        ' An input's options can be edited only when it is not excluded and at least one of the
        ' closing or opening messages is enabled.
        abilita = Not escluso And (riga("Abilita_mex_on") Or riga("Abilita_mex_off"))
        but_escl(n).BackColor = If(escluso, Color.Goldenrod, Color.LightGray)
        but_escl(n).ForeColor = If(escluso, Color.MidnightBlue, Color.Green)
        but_escl(n).Text = If(escluso, "Escluso", "Attivo")
        lab_nome(n).ForeColor = If(escluso, Color.DarkGray, Color.Navy)
        spia(n).BackColor = If(escluso, Color.Goldenrod, If(analogico, Color.LightCyan, Color.Gray))
        spia(n).Enabled = analogico And Not escluso
        but_on(n).Enabled = Not escluso
        but_off(n).Enabled = Not escluso
        but_on(n).Text = If(riga("Abilita_mex_on"), "Attivo chiusura", "Non Attivo")
        but_on(n).BackColor = If(riga("Abilita_mex_on") And Not escluso, Color.Red, Color.LightGray)
        but_on(n).ForeColor = If(riga("Abilita_mex_on"), Color.Gainsboro, Color.Gray)
        but_off(n).Text = If(riga("Abilita_mex_off"), "Attivo apertura", "Non Attivo")
        but_off(n).BackColor = If(riga("Abilita_mex_off") And Not escluso, Color.Green, Color.LightGray)
        but_off(n).ForeColor = If(riga("Abilita_mex_off"), Color.Gainsboro, Color.Gray)
        ' chk_out2 is left out of this list because its state also depends on
        ' Stato_Set_ripeti_rel2.
        For Each chk As CheckBox In New CheckBox() {chk_fonia(n), chk_sms(n), chk_out1(n), chk_set(n * 4), chk_set(n * 4 + 1), chk_set(n * 4 + 2), chk_set(n * 4 + 3), chk_tipo(n * 3), chk_tipo(n * 3 + 1), chk_tipo(n * 3 + 2)}
            chk.Enabled = abilita
        Next
        ' Out 2 stays locked while it follows the sectors.
        chk_out2(n).Enabled = abilita And Not Stato_Set_ripeti_rel2.Checked
        box_preall(n).Enabled = abilita
        lab_start(n).ForeColor = If(abilita, Color.DarkGreen, Color.Gray)
        lab_set(n).ForeColor = If(abilita, Color.DarkMagenta, Color.Gray)
        ' The SMS and voice boxes are coloured by their checked state even when disabled.
        chk_fonia(n).ForeColor = If(chk_fonia(n).Checked, Color.Green, Color.Gray)
        chk_sms(n).ForeColor = If(chk_sms(n).Checked, Color.Green, Color.Gray)
Fine:
        Add_cambio_parametri(True)
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

End Class
