' Drives the form's keypad slots over a byte protocol. It polls each of the eight slot IDs for a
' device and records its type, sends per-slot sector masks built from checkboxes, and assigns or
' clears a device ID. Every frame starts with 200, carries its own length as the second byte and a
' command code as the third (20 presence, 21 ID, 23 mask). Eight PictureBoxes mirror the slots by
' index and share the Tastiere_ID and Tastiere_TIPO arrays with the rest of the form.
' stop_scansione_periferiche, set by the stop button, is read by the scan loop and by the ID
' assignment retries.
Imports System.Threading
Imports System.IO.Ports
Imports System.Data.SqlClient

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

#Region "Gestione Eprom Gsm"
    ''' <summary>
    ''' Walks slots S_Inizio to S_Fine, which index the eight PictureBoxes, so both must lie in 0 to
    ''' 7. For a slot whose ID is 5, 7, 9 or 11 it sends that ID's row of four checkboxes as a
    ''' sector mask, then redraws the slot from its recorded type. Over serial the port is opened
    ''' here and closed after the loop; in TCP mode NetStream is written and nothing is opened.
    ''' </summary>
    Private Sub Aggiorna_SET_Tastiere(ByVal S_Inizio As Integer, ByVal S_Fine As Integer)
        ' Errors 5 and 57 close the connections through Chiudi_Connessioni, and any other error
        ' shows its description. Either way the loop ends and the progress bar is not hidden.
        On Error GoTo errore_portaseriale
        Dim i As Integer
        Dim W(7) As PictureBox
        Dim Tipo_Tastiera As Integer
        Dim Tras(100) As Byte
        Dim abilitazione_pass(3) As CheckBox 'contiene le pass possibili
        Dim abilitazione_pass2(3) As CheckBox 'contiene le pass possibili
        Dim abilitazione_pass3(3) As CheckBox 'contiene le pass possibili
        Dim abilitazione_pass4(3) As CheckBox 'contiene le pass possibili
        Dim Settore_eprom(3) As Integer
        abilitazione_pass = {Pass1_S1, Pass1_S2, Pass1_S3, Pass1_S4}
        abilitazione_pass2 = {Pass2_S1, Pass2_S2, Pass2_S3, Pass2_S4}
        abilitazione_pass3 = {Pass3_S1, Pass3_S2, Pass3_S3, Pass3_S4}
        abilitazione_pass4 = {Pass4_S1, Pass4_S2, Pass4_S3, Pass4_S4}
        W = {PictureBox_1, PictureBox_2, PictureBox_3, PictureBox_4, PictureBox_5, PictureBox_6, PictureBox_7, PictureBox_8}

        If Serial_temp(0) <> "TCP" Then
            If porta_rs232.IsOpen = False Then porta_rs232.Open()
        End If

        ' Each slot shows the download image while it is handled; the image stays unless the type
        ' turns out to be 0, 12 or 15.
        For i = S_Inizio To S_Fine
            W(i).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/download.png")
            ' Each checked box adds its own bit. With Pass1_S1 and Pass1_S3 checked, slot ID 5
            ' gives 1 Or 4 = 5, and four boxes checked give 15.
            Select Case Tastiere_ID(i)
                Case 5
                    Settore_eprom(0) = 0
                    If abilitazione_pass(0).Checked = True Then Settore_eprom(0) = Settore_eprom(0) Or 1
                    If abilitazione_pass(1).Checked = True Then Settore_eprom(0) = Settore_eprom(0) Or 2
                    If abilitazione_pass(2).Checked = True Then Settore_eprom(0) = Settore_eprom(0) Or 4
                    If abilitazione_pass(3).Checked = True Then Settore_eprom(0) = Settore_eprom(0) Or 8
                Case 7
                    Settore_eprom(1) = 0
                    If abilitazione_pass2(0).Checked = True Then Settore_eprom(1) = Settore_eprom(1) Or 1
                    If abilitazione_pass2(1).Checked = True Then Settore_eprom(1) = Settore_eprom(1) Or 2
                    If abilitazione_pass2(2).Checked = True Then Settore_eprom(1) = Settore_eprom(1) Or 4
                    If abilitazione_pass2(3).Checked = True Then Settore_eprom(1) = Settore_eprom(1) Or 8
                Case 9
                    Settore_eprom(2) = 0
                    If abilitazione_pass3(0).Checked = True Then Settore_eprom(2) = Settore_eprom(2) Or 1
                    If abilitazione_pass3(1).Checked = True Then Settore_eprom(2) = Settore_eprom(2) Or 2
                    If abilitazione_pass3(2).Checked = True Then Settore_eprom(2) = Settore_eprom(2) Or 4
                    If abilitazione_pass3(3).Checked = True Then Settore_eprom(2) = Settore_eprom(2) Or 8
                Case 11
                    Settore_eprom(3) = 0
                    If abilitazione_pass4(0).Checked = True Then Settore_eprom(3) = Settore_eprom(3) Or 1
                    If abilitazione_pass4(1).Checked = True Then Settore_eprom(3) = Settore_eprom(3) Or 2
                    If abilitazione_pass4(2).Checked = True Then Settore_eprom(3) = Settore_eprom(3) Or 4
                    If abilitazione_pass4(3).Checked = True Then Settore_eprom(3) = Settore_eprom(3) Or 8
            End Select
            Tipo_Tastiera = Tastiere_ID(i)
            ' The mask is found by the slot's ID, as it was stored: 5, 7, 9 and 11 give entries 0 to
            ' 3, and any other ID gives -1 and no mask.
            Dim Voce As Integer = Array.IndexOf({5, 7, 9, 11}, Tipo_Tastiera)
            ' A zero mask sends nothing, so a slot with no boxes ticked is only redrawn. The frame
            ' is 200, length 5, command 23, ID, mask; the example above gives 200,5,23,5,5. Both
            ' values fit a byte, because IDs here are 5 to 11 and masks are at most 15.
            If Voce <> -1 AndAlso Settore_eprom(Voce) <> 0 Then
                Tras(0) = 200
                Tras(1) = 5
                Tras(2) = 23
                Tras(3) = Tipo_Tastiera
                Tras(4) = Settore_eprom(Voce)
                If Serial_temp(0) <> "TCP" Then
                    porta_rs232.Write(Tras, 0, 5)
                    ' A missing reply ends the loop at once, so later slots are neither sent nor
                    ' redrawn. The code after the loop still hides the bar and closes the serial
                    ' port.
                    If presenza_rs232(2, 5) = False Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000) : Exit For
                Else
                    NetStream.Write(Tras, 0, 5)
                    If leggi_socket_TCP(2, 2000) = False Then MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000) : Chiudi_Connessioni() : Exit For
                End If

            End If

            ' Only types 12 and 15 get a device image back, and type 0 clears the picture.
            If Tastiere_TIPO(i) = 12 Then W(i).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/LPEON.png")
            If Tastiere_TIPO(i) = 15 Then W(i).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/CODAON.png")
            If Tastiere_TIPO(i) = 0 Then W(i).BackgroundImage = Nothing

            ' Keeps successive slots, and so their frames, at least 100 ms apart.
            Thread.Sleep(100) 'Attendo 100 millisecondi

        Next

        Barra_download.Visible = False
        If Serial_temp(0) <> "TCP" Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close()
        End If
        Exit Sub
errore_portaseriale:
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If


    End Sub

    ''' <summary>
    ''' Polls the eight slot IDs in order with presenza_periferica and records what answers. A reply
    ''' marks the slot with the type code found in Var_instring(2), while no reply clears its
    ''' picture. The slots are disabled and the send and choice controls hidden while it runs, with
    ''' the stop button and progress bar shown instead.
    ''' </summary>
    Private Sub ScannerTastiere()
        On Error GoTo errore_portaseriale
        Dim N_Periferica As Integer
        Dim ric_T As Integer
        Dim w(7) As PictureBox
        w = {PictureBox_1, PictureBox_2, PictureBox_3, PictureBox_4, PictureBox_5, PictureBox_6, PictureBox_7, PictureBox_8}
        Dim esiste_periferica As Boolean = False
        PictureBox_1.Enabled = False
        PictureBox_2.Enabled = False
        PictureBox_3.Enabled = False
        PictureBox_4.Enabled = False
        PictureBox_5.Enabled = False
        PictureBox_6.Enabled = False
        PictureBox_7.Enabled = False
        PictureBox_8.Enabled = False
        Button_invia_id.Visible = False
        Scelta_Tast.Visible = False
        Scelta_Out.Visible = False
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        ' Cleared before the loop so that a stop left from an earlier run doesn't end this one at
        ' once.
        stop_scansione_periferiche = False
        Stop_scansione.Visible = True
        Barra_download.Visible = True
        Barra_download.Value = 0
        Stop_scansione.Focus()
        For ric_T = 0 To 7
            w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/download.png")
            ' Checked after the slot's picture is set, so the slot where the scan stops keeps the
            ' download image.
            If stop_scansione_periferiche = True Then Exit For
            N_Periferica = Tastiere_ID(ric_T)
            If presenza_periferica(N_Periferica) = True Then
                esiste_periferica = True
                ' Only codes 1, 2, 7, 8, 9, 12 and 15 are stored. Any other code still counts as a
                ' device found but leaves Tastiere_TIPO and the download image unchanged.
                If Var_instring(2) = 1 Then Tastiere_TIPO(ric_T) = 1 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/REL2ON.png")
                If Var_instring(2) = 2 Then Tastiere_TIPO(ric_T) = 2 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/REL4-8ON.png")
                If Var_instring(2) = 7 Then Tastiere_TIPO(ric_T) = 7 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/AUTON.png")
                If Var_instring(2) = 8 Then Tastiere_TIPO(ric_T) = 8 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/CLIMAON.png")
                If Var_instring(2) = 9 Then Tastiere_TIPO(ric_T) = 9 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/GRADOON.png")
                If Var_instring(2) = 12 Then Tastiere_TIPO(ric_T) = 12 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/LPEON.png")
                If Var_instring(2) = 15 Then Tastiere_TIPO(ric_T) = 15 : w(ric_T).BackgroundImage = Image.FromFile(Environment.CurrentDirectory & "/Resources/CODAON.png")
            Else
                ' Tastiere_TIPO keeps its earlier value for a slot that doesn't answer; only the
                ' picture is cleared.
                w(ric_T).BackgroundImage = Nothing
            End If
            Aggiorna_Barra(Barra_download, 0, 100, ric_T, 7)
            Thread.Sleep(100)
        Next ric_T
        If esiste_periferica = False Then
            MessaggioComunicazione("Nessuna Interfaccia Connessa !!! Riprovare", True, True, 3000)
        End If
' Reached both after the loop and, through Resume, after an error. On both paths the port is
' closed and the slots re-enabled.
errore_portaseriale_0:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Barra_download.Visible = False
        Stop_scansione.Visible = False
        PictureBox_1.Enabled = True
        PictureBox_2.Enabled = True
        PictureBox_3.Enabled = True
        PictureBox_4.Enabled = True
        PictureBox_5.Enabled = True
        PictureBox_6.Enabled = True
        PictureBox_7.Enabled = True
        PictureBox_8.Enabled = True
        Exit Sub
errore_portaseriale:
        MsgBox(Err.Description)
        Resume errore_portaseriale_0
    End Sub

    ''' <summary>
    ''' Sends the selected slot's ID and type as command 21, with 0 in the fourth byte and the ID in
    ''' the fifth (Azzera_Id_Tastiera swaps them), then checks whether a device answers at that ID.
    ''' Each call adds 10 to valore. With no answer it re-enables Timer_Assegna_ID for another try.
    ''' When valore equals exactly 100 it sets the stop flag so the next call ends the attempt;
    ''' starting from 0, that is the tenth try.
    ''' </summary>
    Private Sub Assegna_Id_Tastiera()
        On Error GoTo errore_portaseriale
        Dim tastiera_da_inviare(100) As Byte
        Dim Nper As Integer
        Dim Tipo_Tastiera As Integer
        Tipo_Tastiera = Tastiere_TIPO(Tastiere_Tasto_Sel)
        Nper = Tastiere_ID(Tastiere_Tasto_Sel)
        ' Types above 100 are sent less 100, so 112 goes out as 12.
        If Tipo_Tastiera > 100 Then Tipo_Tastiera = Tipo_Tastiera - 100
        valore = valore + 10

        If porta_rs232.IsOpen = False Then porta_rs232.Open()

        tastiera_da_inviare(0) = 200
        tastiera_da_inviare(1) = 7
        tastiera_da_inviare(2) = 21
        tastiera_da_inviare(3) = 0
        tastiera_da_inviare(4) = Nper
        tastiera_da_inviare(5) = Tipo_Tastiera
        ' Val returns a Double that is rounded into the byte. A value outside 0 to 255, like an ID
        ' outside that range, raises an overflow that the handler below reports.
        tastiera_da_inviare(6) = Val(TextBox_ID_APP_2.Text)

        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(tastiera_da_inviare, 0, 7)
        ' A stop, from the button or from valore reaching 100, restores the slots and redraws the
        ' selected one without a last presence check.
        If stop_scansione_periferiche = True Then
            Timer_Assegna_ID.Enabled = False
            Stop_scansione.Visible = False
            Barra_download.Visible = False
            PictureBox_1.Enabled = True
            PictureBox_2.Enabled = True
            PictureBox_3.Enabled = True
            PictureBox_4.Enabled = True
            PictureBox_5.Enabled = True
            PictureBox_6.Enabled = True
            PictureBox_7.Enabled = True
            PictureBox_8.Enabled = True
            Graficatast(Tastiere_Tasto_Sel, 0)
        Else
            If presenza_periferica(Nper) = True Then
                Timer_Assegna_ID.Enabled = False
                Stop_scansione.Visible = False
                Barra_download.Visible = False
                PictureBox_1.Enabled = True
                PictureBox_2.Enabled = True
                PictureBox_3.Enabled = True
                PictureBox_4.Enabled = True
                PictureBox_5.Enabled = True
                PictureBox_6.Enabled = True
                PictureBox_7.Enabled = True
                PictureBox_8.Enabled = True
                Graficatast(Tastiere_Tasto_Sel, 0)
                MessaggioComunicazione("PERFERICA OK !!", False, True, 3000)
            Else
                ' The flag set here is acted on at the next call, not this one.
                If valore = 100 Then stop_scansione_periferiche = True
                Timer_Assegna_ID.Enabled = True
            End If

        End If
' The port is closed after every attempt, so each retry opens it afresh.
errore_portaseriale_0:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Exit Sub
errore_portaseriale:
        MsgBox(Err.Description)
        Resume errore_portaseriale_0
    End Sub

    ''' <summary>
    ''' Clears the selected slot's device ID by sending command 21 with the current ID in the fourth
    ''' byte and 0 in the fifth. It then sets the slot's type to 0 and saves the keypad setup. No
    ''' reply is awaited, so the OK message follows the write alone.
    ''' </summary>
    Private Sub Azzera_Id_Tastiera()
        On Error GoTo errore_portaseriale
        Dim tastiera_da_inviare(100) As Byte
        Dim Nper As Integer
        Dim Tipo_Tastiera As Integer
        Tipo_Tastiera = Tastiere_TIPO(Tastiere_Tasto_Sel)
        Nper = Tastiere_ID(Tastiere_Tasto_Sel)
        If Tipo_Tastiera > 100 Then Tipo_Tastiera = Tipo_Tastiera - 100
        Button_invia_id.Visible = False
        If porta_rs232.IsOpen = False Then porta_rs232.Open()

        tastiera_da_inviare(0) = 200
        tastiera_da_inviare(1) = 7
        tastiera_da_inviare(2) = 21
        tastiera_da_inviare(3) = Nper
        tastiera_da_inviare(4) = 0
        tastiera_da_inviare(5) = Tipo_Tastiera
        tastiera_da_inviare(6) = Val(TextBox_ID_APP_2.Text)

        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(tastiera_da_inviare, 0, 7)
        MessaggioComunicazione("RESET ID OK !!", False, True, 3000)
        ' Reached only if the write succeeded. After an error the handler resumes at the cleanup
        ' below, so the type is kept and nothing is saved.
        Tastiere_TIPO(Tastiere_Tasto_Sel) = 0
        Salva_Database_setup("Tastiere")
' Runs on both paths: it closes the port, re-enables the slots and redraws the selected one.
errore_portaseriale_0:
        If porta_rs232.IsOpen = True Then porta_rs232.Close()
        Barra_download.Visible = False
        PictureBox_1.Enabled = True
        PictureBox_2.Enabled = True
        PictureBox_3.Enabled = True
        PictureBox_4.Enabled = True
        PictureBox_5.Enabled = True
        PictureBox_6.Enabled = True
        PictureBox_7.Enabled = True
        PictureBox_8.Enabled = True
        Graficatast(Tastiere_Tasto_Sel, 0)
        Exit Sub
errore_portaseriale:
        MsgBox(Err.Description)
        Resume errore_portaseriale_0
    End Sub

    ''' <summary>
    ''' Only sets the flag. ScannerTastiere checks it before each slot, and Assegna_Id_Tastiera
    ''' checks it on its next call.
    ''' </summary>
    Private Sub Stop_scansione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stop_scansione.Click
        On Error GoTo errore_portaseriale
        stop_scansione_periferiche = True
        Stop_scansione.Visible = False
errore_portaseriale_0:

        Exit Sub
errore_portaseriale:
        MsgBox(Err.Description)
        Resume errore_portaseriale_0
    End Sub

    ''' <summary>
    ''' Sends command 20 with the device number and returns the result of presenza_rs232(3, 5). It
    ''' neither opens nor closes the port, so the caller must have porta_rs232 open. It has no error
    ''' handler, so a failure, including a number outside 0 to 255, goes to the caller's On Error.
    ''' </summary>
    Public Function presenza_periferica(ByVal N_Periferica As Integer) As Boolean

        Dim Dati_D3(100) As Byte
        'Scelta periferica
        Dati_D3(0) = 200
        Dati_D3(1) = 4
        Dati_D3(2) = 20
        Dati_D3(3) = N_Periferica
        ' Old input is dropped so that only bytes arriving after this frame remain in the buffer.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Dati_D3, 0, 4)
        Return presenza_rs232(3, 5)

    End Function

    ''' <summary>
    ''' Each sector button passes its own number, 1 to 4, to Attiva_Settori.
    ''' </summary>
    Private Sub Button_settore_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_settore_1.Click
        Attiva_Settori(1)
    End Sub

    Private Sub Button_settore_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_settore_2.Click
        Attiva_Settori(2)
    End Sub

    Private Sub Button_settore_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_settore_3.Click
        Attiva_Settori(3)
    End Sub

    Private Sub Button_settore_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_settore_4.Click
        Attiva_Settori(4)
    End Sub

    ''' <summary>
    ''' Acts only when PABX_GSM is "GSMSIC"; with any other value the click does nothing.
    ''' </summary>
    Private Sub Button_settore_Tutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_settore_Tutti.Click
        If PABX_GSM = "GSMSIC" Then
            Verifica_Connessione("GsmCit", "InviaSettori", 0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the send-all button, but asks Verifica_Connessione to read the sectors instead
    ''' of sending them.
    ''' </summary>
    Private Sub Button_Verifica_settori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Verifica_settori.Click
        If PABX_GSM = "GSMSIC" Then
            Verifica_Connessione("GsmCit", "LeggiSettori", 0, 0)
        End If
    End Sub

#End Region

End Class
