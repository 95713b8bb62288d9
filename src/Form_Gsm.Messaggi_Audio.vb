' Lets the operator choose, for each of eight channels, whether its eight recipient combos list
' voice or SMS recipients; record, play and validate WAV messages; and move them between this PC
' and the device. Rec_Click records through MCI into Personalizzato.wav in the Messaggi folder,
' and Timer_mex_Tick counts ticks during recording or playback and resets both buttons at 15.
' Assegna_messaggio runs Leggi_File_Audio to check a WAV header, then elebora_nome_file_audio to
' strip the name. It stores that bare name in a channel's ON or OFF text box and sets
' tasto_flash_ON or tasto_flash_OFF. Invia_Audio_Gsm acts only while one of those flags is set,
' and rebuilds the path under the Messaggi folder. Invia_Audio_Gsm and Preleva_Audio_Gsm share one
' address scheme: 524288 bytes per channel, with the second message 262144 bytes after the first.
#Region " Imports "

Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Directory
Imports System.IO.File


#End Region

Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches one channel (1 to 8) between voice and SMS recipients. Each case runs only when the
    ''' channel is in the other mode, so asking for the current mode does nothing. The selections
    ''' being replaced are saved first. The eight combos are then rebuilt from a fresh recipient
    ''' table, and each combo's selection is restored from tabella_IN. Any error, such as a channel
    ''' outside 1 to 8, shows its description in a message box and ends the sub.
    ''' </summary>
    Private Sub Campi_Tel_Sms(ByVal Tipo As String, ByVal Canale As Int32)
        On Error GoTo Errore
        Dim Tasti_canali_tel(7), Tasti_canali_sms(7) As Button
        Dim Sms_Combo(63) As MTGCComboBox
        Dim RowP As DataRow
        Dim Tabella_Utenti_sms As New DataTable


        ' Lays the 64 combos out as 8 per channel, so channel c and slot i use index 8*(c-1)+i-1;
        ' for example, channel 3 slot 5 gives 8*2+4 = 20, which is Telefono5IN_3.
        Sms_Combo = New MTGCComboBox() {Telefono1IN_1, Telefono2IN_1, Telefono3IN_1, Telefono4IN_1, Telefono5IN_1, Telefono6IN_1, Telefono7IN_1, Telefono8IN_1, _
                                                  Telefono1IN_2, Telefono2IN_2, Telefono3IN_2, Telefono4IN_2, Telefono5IN_2, Telefono6IN_2, Telefono7IN_2, Telefono8IN_2, _
                                                  Telefono1IN_3, Telefono2IN_3, Telefono3IN_3, Telefono4IN_3, Telefono5IN_3, Telefono6IN_3, Telefono7IN_3, Telefono8IN_3, _
                                                  Telefono1IN_4, Telefono2IN_4, Telefono3IN_4, Telefono4IN_4, Telefono5IN_4, Telefono6IN_4, Telefono7IN_4, Telefono8IN_4, _
                                                  Telefono1IN_5, Telefono2IN_5, Telefono3IN_5, Telefono4IN_5, Telefono5IN_5, Telefono6IN_5, Telefono7IN_5, Telefono8IN_5, _
                                                  Telefono1IN_6, Telefono2IN_6, Telefono3IN_6, Telefono4IN_6, Telefono5IN_6, Telefono6IN_6, Telefono7IN_6, Telefono8IN_6, _
                                                  Telefono1IN_7, Telefono2IN_7, Telefono3IN_7, Telefono4IN_7, Telefono5IN_7, Telefono6IN_7, Telefono7IN_7, Telefono8IN_7, _
                                                  Telefono1IN_8, Telefono2IN_8, Telefono3IN_8, Telefono4IN_8, Telefono5IN_8, Telefono6IN_8, Telefono7IN_8, Telefono8IN_8}


        Tasti_canali_tel = New Button() {ButtonTEL_1, ButtonTEL_2, ButtonTEL_3, ButtonTEL_4, ButtonTEL_5, ButtonTEL_6, ButtonTEL_7, ButtonTEL_8}

        Tasti_canali_sms = New Button() {ButtonSMS_1, ButtonSMS_2, ButtonSMS_3, ButtonSMS_4, ButtonSMS_5, ButtonSMS_6, ButtonSMS_7, ButtonSMS_8}


        ' A new table is loaded on every call, so inserting the placeholder row below does not
        ' stack up across repeated switches.
        Tabella_Utenti_sms = PersonaleTableAdapter.UtentiRotoloGsm_GetBy


        Select Case Tipo

            Case "Fonia"

                ' UtentiSMS True means the channel currently shows SMS recipients, so it must be
                ' True for a switch to voice to happen.
                If UtentiSMS(Canale - 1) = True Then

                    ' Persists the SMS selections before the combos are rebound and lose them.
                    Salva_Database_Ingressi(Canale, "SMS")


                    Tasti_canali_tel(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/FoniaON.png")
                    Tasti_canali_sms(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/SmsOFF.png")
                    UtentiSMS(Canale - 1) = False

                    ' The placeholder row sits at index 0 with no ID_Personale, so SelectedIndex =
                    ' 0 below means no recipient is chosen.
                    RowP = Tabella_Utenti_sms.NewRow
                    RowP("Telefono") = "---"
                    RowP("Intestazione") = "Nessun Utente"
                    Tabella_Utenti_sms.Rows.InsertAt(RowP, 0)
                    For i As Int32 = 1 To 8

                        Sms_Combo(8 * (Canale - 1) + i - 1).Text = ""
                        Sms_Combo(8 * (Canale - 1) + i - 1).Items.Clear()
                        Sms_Combo(8 * (Canale - 1) + i - 1).LoadingType = MTGCComboBox.CaricamentoCombo.DaDB
                        Sms_Combo(8 * (Canale - 1) + i - 1).SourceDataString = New String(2) {"Telefono", "Intestazione", "ID_Personale"}
                        Sms_Combo(8 * (Canale - 1) + i - 1).SourceDataTable = Tabella_Utenti_sms
                        Sms_Combo(8 * (Canale - 1) + i - 1).ValueMember = "ID_Personale"

                        Sms_Combo(8 * (Canale - 1) + i - 1).BackColor = Color.Aquamarine

                        ' Voice selections come from columns Tel1 to Tel8 of the channel's row;
                        ' Format(i, "") produces "1" to "8".
                        If Not IsDBNull(tabella_IN.Rows(Canale - 1)("Tel" & Format(i, ""))) Then
                            Sms_Combo(8 * (Canale - 1) + i - 1).SelectedValue = CStr(tabella_IN.Rows(Canale - 1)("Tel" & Format(i, "")))
                        Else
                            Sms_Combo(8 * (Canale - 1) + i - 1).SelectedIndex = 0

                        End If

                    Next
                End If

            Case "Sms"

                If UtentiSMS(Canale - 1) = False Then

                    ' Persists the voice selections before the combos switch to SMS recipients.
                    Salva_Database_Ingressi(Canale, "FONIA")

                    Tasti_canali_tel(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/FoniaOFF.png")
                    Tasti_canali_sms(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/SmsON.png")
                    UtentiSMS(Canale - 1) = True

                    RowP = Tabella_Utenti_sms.NewRow
                    RowP("Telefono") = "---"
                    RowP("Intestazione") = "Nessun Utente"
                    Tabella_Utenti_sms.Rows.InsertAt(RowP, 0)
                    For i As Int32 = 1 To 8

                        Sms_Combo(8 * (Canale - 1) + i - 1).Text = ""
                        Sms_Combo(8 * (Canale - 1) + i - 1).Items.Clear()
                        Sms_Combo(8 * (Canale - 1) + i - 1).LoadingType = MTGCComboBox.CaricamentoCombo.DaDB
                        Sms_Combo(8 * (Canale - 1) + i - 1).SourceDataString = New String(2) {"Telefono", "Intestazione", "ID_Personale"}
                        Sms_Combo(8 * (Canale - 1) + i - 1).SourceDataTable = Tabella_Utenti_sms
                        Sms_Combo(8 * (Canale - 1) + i - 1).ValueMember = "ID_Personale"

                        Sms_Combo(8 * (Canale - 1) + i - 1).BackColor = Color.LightBlue

                        ' SMS selections come from columns Sms1 to Sms8 of the same row; a DBNull
                        ' value falls back to the placeholder.
                        If Not IsDBNull(tabella_IN.Rows(Canale - 1)("Sms" & Format(i, ""))) Then
                            Sms_Combo(8 * (Canale - 1) + i - 1).SelectedValue = CStr(tabella_IN.Rows(Canale - 1)("Sms" & Format(i, "")))
                        Else
                            Sms_Combo(8 * (Canale - 1) + i - 1).SelectedIndex = 0

                        End If

                    Next

                End If

        End Select
Esci:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Sub

    ''' <summary>
    ''' Toggles recording. The first click opens an MCI waveaudio device as "capture", sets it to
    ''' 8-bit mono at 16000 samples per second, and starts recording. The next click stops the
    ''' device, saves the file, closes it and makes the saved file the current one for Play.
    ''' </summary>
    Private Sub Rec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rec.Click

        Dim error_code As Integer
        Dim return_string As String = Space(128)
        If recording = False Then
            ' Every later command addresses the device by the alias "capture", so the open has to
            ' succeed before anything else; on failure the sub ends without touching any state.
            error_code = mciSendString("open new type waveaudio alias capture wait", vbNullString, 128, 0)
            Application.DoEvents()
            If error_code = 0 Then

                ' Each setting runs only if the one before it returned 0. A failure message names
                ' the earlier setting, and error_code is set to -1 so that the later ElseIf > 0
                ' branches stay silent and no further commands are sent.
                error_code = mciSendString("set capture time format ms", vbNullString, 0, 0)
                If error_code = 0 Then
                    error_code = mciSendString("set capture bitspersample 8", vbNullString, 0, 0)
                Else
                    MsgBox("Having probs setting time format")
                    error_code = -1
                End If
                If error_code = 0 Then
                    error_code = mciSendString("set capture channels 1", vbNullString, 0, 0)
                ElseIf error_code > 0 Then
                    MsgBox("Having probs setting bitspersample")
                    error_code = -1
                End If

                If error_code = 0 Then
                    error_code = mciSendString("set capture samplespersec 16000", vbNullString, 0, 0)
                ElseIf error_code > 0 Then
                    MsgBox("Having probs setting number of channels")
                    error_code = -1
                End If
                If error_code = 0 Then
                    error_code = mciSendString("set capture bytespersec 16000", vbNullString, 0, 0)
                ElseIf error_code > 0 Then
                    MsgBox("Having probs setting samplespersec")
                    error_code = -1
                End If

                If error_code = 0 Then
                    error_code = mciSendString("record capture", vbNullString, 0, 0)
                ElseIf error_code > 0 Then
                    MsgBox("Having probs setting bytespersec")

                End If

            Else
                MsgBox("Error opening")
                Exit Sub
            End If
            recording = True
            Rec.Text = "STOP"
            Play.Enabled = False
            Play.BackColor = Color.LightGray
            ' Timer_mex counts from 0 so that Timer_mex_Tick can stop the recording on its own at
            ' 15 ticks.
            Timer_mex.Enabled = True
            TimerREC = 0
        Else

            error_code = mciSendString("stop capture", vbNullString, 0, 0)
            Rec.Text = "REC"

            recording = False
            ' The output path is fixed, so each new recording overwrites the previous
            ' Personalizzato.wav.
            error_code = mciSendString("save capture C:\SwCyvirix\Domotecnico\Messaggi\Personalizzato.wav", vbNullString, 0, 0)
            If error_code = 0 Then

                ' The device is closed whether or not the save succeeded, which frees the
                ' "capture" alias for the next recording.
                error_code = mciSendString("close capture", vbNullString, 0, 0)
            Else

                error_code = mciSendString("close capture", vbNullString, 0, 0)
                MsgBox("Error in saving")
            End If
            ' Gives "Personalizzato", the bare name that Play_Click turns back into the full path.
            Ultimo_fonia.Text = elebora_nome_file_audio("C:\SwCyvirix\Domotecnico\Messaggi\Personalizzato.wav")
            Play.Enabled = True
            Play.BackColor = Color.Green
            Timer_mex.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Counts ticks for both recording and playback and shows them as two digits, such as 7
    ''' becoming "07". At 15 it stops a running recording through Rec_Click, so the file is saved.
    ''' It then puts both buttons and both flags back to idle.
    ''' </summary>
    Private Sub Timer_mex_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_mex.Tick
        TimerREC = TimerREC + 1
        If TimerREC < 10 Then
            TextTimer_mex.Text = "0" & Format(TimerREC, "")
        Else
            TextTimer_mex.Text = Format(TimerREC, "")
        End If

        If TimerREC = 15 Then
            If recording = True Then Rec_Click(Rec, EventArgs.Empty)
            Timer_mex.Enabled = False
            recording = False
            playfile = False
            Rec.Enabled = True
            Play.Enabled = True
            Play.BackColor = Color.Green
            Rec.BackColor = Color.Red
            Play.Text = "PLAY"
            Rec.Text = "REC"
            TextTimer_mex.Text = "00"
        End If

    End Sub

    ''' <summary>
    ''' Toggles playback of the file named in Ultimo_fonia, looked up in the Messaggi folder with
    ''' ".wav" appended. Rec is disabled while playing, and Timer_mex is restarted so the tick
    ''' display counts the playback.
    ''' </summary>
    Private Sub Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Play.Click

        ' An empty name stops here with a message instead of trying to play "Messaggi\.wav".
        If IsDBNull(Ultimo_fonia.Text) = True Or Ultimo_fonia.Text = "" Then

            MessaggioComunicazione("Nessun file audio selezionato !!!", True, True, 3000)
            Exit Sub

        End If

        If playfile = False Then
            My.Computer.Audio.Play("C:\SwCyvirix\Domotecnico\Messaggi\" & Ultimo_fonia.Text & ".wav")
            Play.Text = "STOP"
            Rec.Enabled = False
            Rec.BackColor = Color.LightGray

            Timer_mex.Enabled = True
            TimerREC = 0
            playfile = True
        Else
            playfile = False
            My.Computer.Audio.Stop()
            Rec.Enabled = True
            Rec.BackColor = Color.Red

            Play.Text = "PLAY"
            Timer_mex.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Returns the file name without folder and without its last four characters. For example
    ''' "C:\SwCyvirix\Domotecnico\Messaggi\Personalizzato.wav" gives "Personalizzato". It returns
    ''' "" when the input is empty, has no "\" or "/" or contains no ".wav".
    ''' </summary>
    Function elebora_nome_file_audio(ByVal text_string As String) As String
        On Error GoTo Errore
        Dim text_ritorno As String
        Dim ingresso As String = ""
        Dim I As Integer
        Dim Z As Integer
        Dim Lung As Integer


        Lung = Len(text_string)

        ' Takes ever longer suffixes until one contains "\" or "/", which yields "\name.wav".
        For I = 1 To Lung
            ingresso = Microsoft.VisualBasic.Strings.Right(text_string, I)
            Z = InStr(1, ingresso, "\") + InStr(1, ingresso, "/")

            If Z Then Exit For
        Next

        ' The ".wav" test ignores case, so a name ending in ".WAV" is accepted as well.
        If Z <> 0 And InStr(ingresso, ".wav", CompareMethod.Text) <> 0 Then
            ' Drops the leading "\" or "/"; the Mid below removes the trailing ".wav".
            text_ritorno = Mid(ingresso, 2)

            Return Mid(text_ritorno, 1, Len(text_ritorno) - 4)

        End If

        Return ("")
' Reached only through the error handler; the function then returns Nothing, which VB's "=" treats
' as equal to "", so callers testing for "" treat it as a rejection.
Esci:
        Exit Function
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Function

    ''' <summary>
    ''' Lets the user pick a WAV file and checks its first 44 header bytes. It returns the full path
    ''' only if every check passes; otherwise it shows the format message and returns "". A
    ''' cancelled dialog leaves FileName as the "" set below, so the ".wav" test returns "".
    ''' </summary>
    Private Function Leggi_File_Audio() As String
        On Error GoTo Errore
        Dim ContaByte As Long
        Dim MyBinaryReader As BinaryReader
        Dim tempByte As Byte
        Dim IntestFile_HEX(43) As Byte
        Dim s As String
        Dim i As Integer

        OpenFile.FileName = ""
        OpenFile.InitialDirectory = "C:\SwCyvirix\Domotecnico\Messaggi"
        OpenFile.Filter = "File audio (*.wav)|*.wav"
        OpenFile.FilterIndex = 1
        OpenFile.Multiselect = False
        If OpenFile.ShowDialog = DialogResult.None Then
            Return ""
        End If
        If InStr(OpenFile.FileName, ".wav", CompareMethod.Text) = 0 Then
            Return ""
        End If


        ' The file is opened with FileMode.Open only, so a missing file raises an error and ends
        ' up in the Errore handler.
        MyBinaryReader = New BinaryReader(File.Open((OpenFile.FileName), FileMode.Open))
        ContaByte = 0
        s = ""


        i = 0
        IntestFile_HEX = MyBinaryReader.ReadBytes(44)
        ' A file shorter than a standard 44-byte header is rejected before any field is read.
        If IntestFile_HEX.Length < 44 Then
            GoTo ErroreFile_Audio
        End If


        ' Walks the header one byte at a time; each Case checks one fixed offset, and offsets
        ' without a Case are not checked.
        While i < IntestFile_HEX.Length
            tempByte = IntestFile_HEX(i)

            Select Case i


                Case 0 To 3
                    s = s + Chr(tempByte)
                    If i = 3 Then
                        If s <> "RIFF" Then

                            GoTo ErroreFile_Audio
                        End If
                        s = ""
                    End If
                ' Bytes 4 to 7 form the RIFF chunk size, low byte first; for example, bytes 0,
                ' 232, 3, 0 give 0 + 232*256 + 3*65536 = 256000, the largest size accepted. That
                ' limit stays under the 262144-byte gap between message slots used by
                ' Invia_Audio_Gsm.
                Case 4
                    ContaByte = tempByte
                Case 5
                    ContaByte = ContaByte + tempByte * 256
                Case 6
                    ContaByte = ContaByte + tempByte * 256 * 256
                Case 7
                    ContaByte = ContaByte + tempByte * 256 * 256 * 256
                    If ContaByte > 256000 Then

                        GoTo ErroreFile_Audio
                    End If
                Case 8 To 14
                    s = s + Chr(tempByte)
                ' Bytes 8 to 14 were gathered as "WAVEfmt"; byte 15 itself is not appended, so
                ' only those seven characters are compared.
                Case 15
                    If s <> "WAVEfmt" Then
                        GoTo ErroreFile_Audio
                    End If
                    s = ""
                ' Offset 20 is the WAV audio format field, and only its low byte is checked, which
                ' must be 1 (PCM).
                Case 20
                    If tempByte <> 1 Then

                        GoTo ErroreFile_Audio
                    End If
                ' Offset 22 is the channel count, which must be 1 (mono, as Rec_Click records).
                Case 22
                    If tempByte <> 1 Then

                        GoTo ErroreFile_Audio
                    End If
                ' Offsets 24 and 25 are the two low bytes of the sample rate; 62*256 + 128 =
                ' 16000, the rate Rec_Click records at. Bytes 26 and 27 are not checked.
                Case 24
                    If tempByte <> 128 Then

                        GoTo ErroreFile_Audio
                    End If
                Case 25
                    If tempByte <> 62 Then


                        GoTo ErroreFile_Audio

                    End If
                ' Offsets 34 and 35 hold bits per sample, which must be 8.
                Case 34
                    If tempByte <> 8 Then

                        GoTo ErroreFile_Audio
                    End If
                Case 35
                    If tempByte <> 0 Then

                        GoTo ErroreFile_Audio
                    End If
                Case Else

            End Select
            i = i + 1
        End While

        ' A file that passes returns here, so the ErroreFile_Audio label below is reached only
        ' through GoTo.
        MyBinaryReader.Close()
        Return OpenFile.FileName
ErroreFile_Audio:
        MessaggioComunicazione("Il file audio selezionato deve essere 8Khz-8bit max 20sec.", True, True, 4000)
        MyBinaryReader.Close()
        Return ""

Esci:
        Exit Function
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Function

    ''' <summary>
    ''' Picks a validated WAV file and assigns it to a channel (1 to 8). tipo "ON" or "OFF" fills
    ''' that channel's first or second message box, marks it for sending with tasto_flash_ON or
    ''' tasto_flash_OFF and modifica_mexaudio, and saves through Salva_Database_Messaggi. tipo
    ''' "PLAY" only loads the file for the Play button.
    ''' </summary>
    Public Sub Assegna_messaggio(ByVal canale As Int32, ByVal tipo As String)
        On Error GoTo Errore
        Dim Testo_fonia1_txt_ON(7), Testo_fonia1_txt_OFF(7) As TextBox
        Dim Tasti_play_ON(7), Tasti_play_OFF(7) As Button
        Dim text_string As String

        Tasti_play_ON(0) = Button_play1_1
        Tasti_play_ON(1) = Button_play2_1
        Tasti_play_ON(2) = Button_play3_1
        Tasti_play_ON(3) = Button_play4_1
        Tasti_play_ON(4) = Button_play5_1
        Tasti_play_ON(5) = Button_play6_1
        Tasti_play_ON(6) = Button_play7_1
        Tasti_play_ON(7) = Button_play8_1

        Tasti_play_OFF(0) = Button_play1_2
        Tasti_play_OFF(1) = Button_play2_2
        Tasti_play_OFF(2) = Button_play3_2
        Tasti_play_OFF(3) = Button_play4_2
        Tasti_play_OFF(4) = Button_play5_2
        Tasti_play_OFF(5) = Button_play6_2
        Tasti_play_OFF(6) = Button_play7_2
        Tasti_play_OFF(7) = Button_play8_2

        Testo_fonia1_txt_ON(0) = FoniaText1_1
        Testo_fonia1_txt_ON(1) = FoniaText2_1
        Testo_fonia1_txt_ON(2) = FoniaText3_1
        Testo_fonia1_txt_ON(3) = FoniaText4_1
        Testo_fonia1_txt_ON(4) = FoniaText5_1
        Testo_fonia1_txt_ON(5) = FoniaText6_1
        Testo_fonia1_txt_ON(6) = FoniaText7_1
        Testo_fonia1_txt_ON(7) = FoniaText8_1
        Testo_fonia1_txt_OFF(0) = FoniaText1_2
        Testo_fonia1_txt_OFF(1) = FoniaText2_2
        Testo_fonia1_txt_OFF(2) = FoniaText3_2
        Testo_fonia1_txt_OFF(3) = FoniaText4_2
        Testo_fonia1_txt_OFF(4) = FoniaText5_2
        Testo_fonia1_txt_OFF(5) = FoniaText6_2
        Testo_fonia1_txt_OFF(6) = FoniaText7_2
        Testo_fonia1_txt_OFF(7) = FoniaText8_2
        ' Only the bare name is kept. Play_Click and Invia_Audio_Gsm rebuild the path under the
        ' Messaggi folder, so the chosen file must also exist there.
        text_string = elebora_nome_file_audio(Leggi_File_Audio())
        Ultimo_fonia.Text = text_string
        ' A cancelled or rejected file disables both Rec and Play, because Ultimo_fonia is now
        ' empty.
        If text_string = "" Then
            MessaggioComunicazione("Il file audio selezionato non è compatibile", True, True, 4000)
            Rec.Enabled = False
            Play.Enabled = False
            Play.BackColor = Color.LightGray
            Rec.BackColor = Color.LightGray

            Exit Sub
        Else

            If tipo = "ON" Then

                Testo_fonia1_txt_ON(canale - 1).Text = text_string
                Testo_fonia1_txt_ON(canale - 1).BackColor = Color.Aquamarine
                Tasti_play_ON(canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/Filetx.png")
                tasto_flash_ON(canale - 1) = True
                modifica_mexaudio(canale - 1) = True
                Salva_Database_Messaggi(canale)

            End If

            If tipo = "OFF" Then

                Testo_fonia1_txt_OFF(canale - 1).Text = text_string
                Testo_fonia1_txt_OFF(canale - 1).BackColor = Color.Aquamarine

                Tasti_play_OFF(canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/Filetx.png")
                tasto_flash_OFF(canale - 1) = True
                modifica_mexaudio(canale - 1) = True
                Salva_Database_Messaggi(canale)
            End If

            If tipo = "PLAY" Then
                ' Rec stays usable only for "Personalizzato", the one file that Rec_Click writes.
                If Ultimo_fonia.Text = "Personalizzato" Then
                    Rec.Enabled = True
                    Play.Enabled = True
                    Play.BackColor = Color.Green

                    Rec.BackColor = Color.Red

                Else
                    Rec.Enabled = False
                    Play.Enabled = True
                    Play.BackColor = Color.Green

                    Rec.BackColor = Color.LightGray
                End If

            End If
        End If


Esci:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Sub

    ''' <summary>
    ''' Sends a channel's marked ON and OFF messages to the device, after asking for a Yes or No
    ''' confirmation for each one. It does nothing unless tasto_flash_ON or tasto_flash_OFF is set
    ''' for the channel, as Assegna_messaggio does.
    ''' </summary>
    Private Sub Invia_Audio_Gsm(ByVal Canale As Int32)
        On Error GoTo Errore
        Dim Testo_ON(7), Testo_OFF(7) As TextBox
        Dim Tasti_play_ON(7), Tasti_play_OFF(7) As Button
        Dim Indirizzo_messaggi As Int64
        Dim tempAudioByte(43) As Byte
        Dim Dim_audio_file As Int64
        Dim PathFilename As String = ""
        Dim Testo As String
        Dim I As Int32

        If tasto_flash_ON(Canale - 1) = True Or tasto_flash_OFF(Canale - 1) = True Then

            Tasti_play_ON(0) = Button_play1_1
            Tasti_play_ON(1) = Button_play2_1
            Tasti_play_ON(2) = Button_play3_1
            Tasti_play_ON(3) = Button_play4_1
            Tasti_play_ON(4) = Button_play5_1
            Tasti_play_ON(5) = Button_play6_1
            Tasti_play_ON(6) = Button_play7_1
            Tasti_play_ON(7) = Button_play8_1

            Tasti_play_OFF(0) = Button_play1_2
            Tasti_play_OFF(1) = Button_play2_2
            Tasti_play_OFF(2) = Button_play3_2
            Tasti_play_OFF(3) = Button_play4_2
            Tasti_play_OFF(4) = Button_play5_2
            Tasti_play_OFF(5) = Button_play6_2
            Tasti_play_OFF(6) = Button_play7_2
            Tasti_play_OFF(7) = Button_play8_2

            Testo_ON(0) = FoniaText1_1
            Testo_ON(1) = FoniaText2_1
            Testo_ON(2) = FoniaText3_1
            Testo_ON(3) = FoniaText4_1
            Testo_ON(4) = FoniaText5_1
            Testo_ON(5) = FoniaText6_1
            Testo_ON(6) = FoniaText7_1
            Testo_ON(7) = FoniaText8_1

            Testo_OFF(0) = FoniaText1_2
            Testo_OFF(1) = FoniaText2_2
            Testo_OFF(2) = FoniaText3_2
            Testo_OFF(3) = FoniaText4_2
            Testo_OFF(4) = FoniaText5_2
            Testo_OFF(5) = FoniaText6_2
            Testo_OFF(6) = FoniaText7_2
            Testo_OFF(7) = FoniaText8_2


            ' Each channel owns a 524288-byte block; for example, channel 3 starts at 2*524288 =
            ' 1048576, with its second message at 1048576 + 262144 = 1310720.
            Indirizzo_messaggi = 524288 * (Canale - 1)


            ' C = 0 handles the ON message at the block start, and C = 1 handles the OFF message
            ' 262144 bytes later.
            For C As Int32 = 0 To 1
                If C = 0 Then
                    If Len(Testo_ON(Canale - 1).Text) = 0 Then
                        ' An empty box skips to Salt, which still adds the 262144 offset, so the
                        ' second message always lands in its own slot.
                        GoTo Salt
                    Else
                        PathFilename = "C:/SwCyvirix/Domotecnico/Messaggi/" & Testo_ON(Canale - 1).Text & ".wav"
                        Tasti_play_ON(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/Filetx.png")
                    End If
                End If

                If C = 1 Then
                    If Len(Testo_OFF(Canale - 1).Text) = 0 Then
                        GoTo Salt
                    Else
                        PathFilename = "C:/SwCyvirix/Domotecnico/Messaggi/" & Testo_OFF(Canale - 1).Text & ".wav"
                        Tasti_play_OFF(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/Filetx.png")


                    End If
                End If


                Testo = " Vuoi inviare il messaggio vocale n° " & Format(C + 1, "")
                ' DefaultButton2 makes No the default answer, so pressing Enter cancels.
                I = MsgBox(Testo, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Decidi")
                If I = vbNo Then MessaggioComunicazione(" Operazione Annullata !!!", True, True, 3000)
                If I = vbYes Then
                    Testo = " Invio del messaggio vocale n° " & Format(C + 1, "") & " al canale n° " & Format(Canale, "")
                    MessaggioComunicazione(Testo, False, True, 4000)
                    ' Controllo_file_audio is given the path, the size variable and the header
                    ' buffer, and must return True before anything is written.
                    If Controllo_file_audio(PathFilename, Dim_audio_file, tempAudioByte) = True Then

                        ' The tab is disabled during the write so the user cannot start another
                        ' operation on it meanwhile.
                        TabPage1.Enabled = False

                        Scrivi_messaggi_Fonia_Sistema(PathFilename, Dim_audio_file, tempAudioByte, Indirizzo_messaggi)
                        If C = 0 Then Testo_ON(Canale - 1).BackColor = Color.LightCyan
                        If C = 1 Then Testo_OFF(Canale - 1).BackColor = Color.LightCyan
                        TabPage1.Enabled = True

                        Tasti_play_ON(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/AltoDiff.png")
                        Tasti_play_OFF(Canale - 1).BackgroundImage = Image.FromFile(GetCurrentDirectory() & "/Resources/AltoDiff.png")
                        ' Both flags are cleared after any successful send. The loop does not
                        ' check them again, so the second message is still offered in the same
                        ' call.
                        tasto_flash_ON(Canale - 1) = False
                        tasto_flash_OFF(Canale - 1) = False
                    End If
                End If
Salt:
                Indirizzo_messaggi = Indirizzo_messaggi + 262144

            Next
        End If
Esci:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Sub

    ''' <summary>
    ''' Reads one message back from the device. audiocontatore 1 reads the channel's first slot, and
    ''' 2 reads the slot 262144 bytes further on, using the same addressing as Invia_Audio_Gsm. The
    ''' matching box is highlighted yellow while the read runs.
    ''' </summary>
    Private Sub Preleva_Audio_Gsm(ByVal Canale As Int32, ByVal audiocontatore As Int32)
        On Error GoTo Errore

        Dim Testo_fonia1_txt(7), Testo_fonia2_txt(7) As TextBox
        Dim Indirizzo_messaggi As Int64
        Dim tempAudioByte(43) As Byte
        Dim PathFilename As String = ""
        Dim Testo As String
        Dim I As Int32


        Testo_fonia1_txt(0) = FoniaText1_1
        Testo_fonia1_txt(1) = FoniaText2_1
        Testo_fonia1_txt(2) = FoniaText3_1
        Testo_fonia1_txt(3) = FoniaText4_1
        Testo_fonia1_txt(4) = FoniaText5_1
        Testo_fonia1_txt(5) = FoniaText6_1
        Testo_fonia1_txt(6) = FoniaText7_1
        Testo_fonia1_txt(7) = FoniaText8_1

        Testo_fonia2_txt(0) = FoniaText1_2
        Testo_fonia2_txt(1) = FoniaText2_2
        Testo_fonia2_txt(2) = FoniaText3_2
        Testo_fonia2_txt(3) = FoniaText4_2
        Testo_fonia2_txt(4) = FoniaText5_2
        Testo_fonia2_txt(5) = FoniaText6_2
        Testo_fonia2_txt(6) = FoniaText7_2
        Testo_fonia2_txt(7) = FoniaText8_2


        Indirizzo_messaggi = 524288 * (Canale - 1)


        Testo = " Vuoi Prelevare il messaggio vocale n° " & Format(audiocontatore, "")
        I = MsgBox(Testo, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Decidi")
        ' Answering No ends the sub right away, so no read happens and no colors change.
        If I = vbNo Then MessaggioComunicazione(" Operazione Annullata !!!", True, True, 3000) : GoTo Esci
        If I = vbYes Then
            Testo = " Scarico del messaggio vocale n° " & Format(audiocontatore, "") & " al canale n° " & Format(Canale, "")
            MessaggioComunicazione(Testo, False, True, 4000)
            If audiocontatore = 1 Then Testo_fonia1_txt(Canale - 1).BackColor = Color.Yellow
            If audiocontatore = 2 Then Indirizzo_messaggi = Indirizzo_messaggi + 262144 : Testo_fonia2_txt(Canale - 1).BackColor = Color.Yellow

            TabPage1.Enabled = False
            Leggi_messaggi_Fonia_Sistema(Indirizzo_messaggi)
            TabPage1.Enabled = True
            ' Both boxes are reset to LightCyan, whichever one was highlighted.
            Testo_fonia2_txt(Canale - 1).BackColor = Color.LightCyan
            Testo_fonia1_txt(Canale - 1).BackColor = Color.LightCyan
        End If

Esci:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Esci
    End Sub


End Class
