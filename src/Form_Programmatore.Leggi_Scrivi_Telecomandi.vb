' Drives a remote control through a serial programmer. It reads the remote's stored data and
' decodes the serial number, position, key mode, press counter and three 16-bit application codes,
' then shows them on the form with each code looked up in the Impianti table. Two write paths
' repeat that read first: one sends a new position, the other sends three application codes for
' key 1 or key 2, built from the remote's codes and the card values ApplicazioneT_1 to
' ApplicazioneT_6. Each exchange sends a short frame, waits on presenza_rs232, then reads the
' reply from Var_instring, and every path ends at Esci.
Imports System.ComponentModel
Imports System.IO
Partial Public Class Form_Programmatore
    Inherits Form

    ''' <summary>
    ''' Supporto picks the operation ("Telecom-Leggi", "Profili-Scrivi" or "Service-Scrivi"). Scrivi
    ''' turns on the pre-write checks. Valore_Azzeramento is tested for 0 to 6, where 1 to 6 name
    ''' the card slot to clear. The write paths rely on an earlier read having filled Label_Tasto
    ''' and App_1t_leggi to App_6t_leggi, because the checks compare against those controls.
    ''' </summary>
    Private Sub Programmatore_TEL(ByVal Supporto As String, ByVal Scrivi As Boolean, ByVal Valore_Azzeramento As Integer)
        'ByVal Supporto > Telecom-Leggi-Profili-Service 
        'ByVal valore_azzeramento > "0=nessuna operazione particolare 1=Azzeramento Profili 2=Azzeramento Service
        Dim position As Integer
        ' Reused for two things: first the key mode (0 to 3) decoded from reply byte 10, and later
        ' in Service-Scrivi the command byte (10 for key 1, 20 for key 2) put into the write
        ' frame.
        Dim costante As Integer
        ' Any runtime error, such as a missing image file or a port that cannot open, jumps to
        ' err_. That handler shows the message and then resumes at Esci, so cleanup still runs.
        On Error GoTo err_
        ' The three codes to be written in Service-Scrivi, in slot order. A slot left at 0 is
        ' written as 0, and that is how clearing a slot works.
        Dim TEL_Chiave(5) As Integer
        ' Scratch bytes used to unpack the 12-bit position from reply bytes 9 and 10.
        Dim TelecRead(4) As Byte
        ' High bytes of the values sent. They are kept after the write so they can be compared
        ' with the remote's reply.
        Dim TelecSetH(4) As Byte
        ' Low bytes of the values sent, paired index by index with TelecSetH.
        Dim TelecSetL(4) As Byte
        Dim Telec_Chiave(4) As Byte
        ' Outgoing frame buffer. Only its first 2 bytes (read request) or first 9 bytes (write
        ' command) are ever sent.
        Dim Tx_Telec(200) As Byte
        Dim Num_chiavetta As Integer
        Dim Battute_var As Integer
        Dim Posizione_Tele As Integer
        ' Becomes True when at least one slot is cleared, newly filled or already matches the
        ' card. If it stays False, nothing is written.
        Dim Controllo As Boolean
        Dim RS As DataTable
        ' Hides the write panel and reset button for the whole exchange.
        Panel_scrivitel.Visible = False
        ButtonAzzeraTel.Visible = False
        ' Shows the "remote active" picture. Esci replaces it with TELECOFF.png on every exit
        ' path.
        Picture_Tele.Image = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/TELEC.png")
        'da rivedere i controlli sugli ingressi ho modificato a sinistra la riga e vedere in caso di problemi  MODIFICA AREA PROFILI CON SERVICE
        'controlli integrativi prima della scrittura
        If Scrivi = True Then
            ' Holds the slot number (1 to 6) that Service-Scrivi will clear. At 0 no slot is
            ' cleared.
            position = 0
            ' A write needs at least one nonzero card application value, whichever key group it
            ' belongs to.
            If ApplicazioneT_1 = 0 And ApplicazioneT_2 = 0 And ApplicazioneT_3 = 0 And ApplicazioneT_4 = 0 And ApplicazioneT_5 = 0 And ApplicazioneT_6 = 0 Then
                MessaggioComunicazione("Nessuna CARDService Inserita !!!", True, True)
                GoTo Esci
            End If
            ' "-" in Label_Tasto means no remote has been read yet, so there is no key group to
            ' write into.
            If Label_Tasto.Text = "-" Then
                MessaggioComunicazione("Nessun dato letto !!! ", False, True)
                GoTo Esci
            End If
            ' Each case checks that the inserted card's value for the chosen slot is nonzero and
            ' equals the value shown from the last read. Val turns non-numeric text such as
            ' "*****" into 0, and that fails the match.
            Select Case Valore_Azzeramento
                Case 0
                    ' With no slot to clear, only a position write is checked here: key 1 needs
                    ' card slot 1 to match, and key 2 needs card slot 4 to match.
                    If Label_Tasto.Text = "1" And Supporto = "Profili-Scrivi" Then
                        If ApplicazioneT_1 <> Val(App_1t_leggi.Text) Or ApplicazioneT_1 = 0 Then
                            MessaggioComunicazione("Errore CARDService Ap 1 !!!", True, True)
                            GoTo Esci
                        End If
                    ElseIf Label_Tasto.Text = "2" And Supporto = "Profili-Scrivi" Then
                        If ApplicazioneT_4 <> Val(App_4t_leggi.Text) Or ApplicazioneT_4 = 0 Then
                            MessaggioComunicazione("Errore CARDService Ap 4 !!!", True, True)
                            GoTo Esci
                        End If
                    End If
                ' Cases 1 to 6 guard the clearing of one slot, so the card must own the code that
                ' is about to be removed.
                Case 1
                    If ApplicazioneT_1 <> Val(App_1t_leggi.Text) Or ApplicazioneT_1 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 1 !!!", True, True)
                        GoTo Esci
                    End If
                Case 2
                    If ApplicazioneT_2 <> Val(App_2t_leggi.Text) Or ApplicazioneT_2 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 2 !!!", True, True)
                        GoTo Esci
                    End If
                Case 3
                    If ApplicazioneT_3 <> Val(App_3t_leggi.Text) Or ApplicazioneT_3 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 3 !!!", True, True)
                        GoTo Esci
                    End If
                Case 4
                    If ApplicazioneT_4 <> Val(App_4t_leggi.Text) Or ApplicazioneT_4 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 4 !!!", True, True)
                        GoTo Esci
                    End If
                Case 5
                    If ApplicazioneT_5 <> Val(App_5t_leggi.Text) Or ApplicazioneT_5 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 5 !!!", True, True)
                        GoTo Esci
                    End If
                Case 6
                    If ApplicazioneT_6 <> Val(App_6t_leggi.Text) Or ApplicazioneT_6 = 0 Then
                        MessaggioComunicazione("Errore CARDService Ap 6 !!!", True, True)
                        GoTo Esci
                    End If
            End Select
        End If


        ' Any other Supporto value matches no case and goes straight to Esci.
        Select Case Supporto
            Case "Telecom-Leggi" 'Lettura Chiavetta

                '********************* Lettura e visualizzazione dati **********************
                Programmatore_campi("Pulisci")
                ' Lets the cleared form repaint before the thread blocks waiting for the remote.
                Application.DoEvents()

                MessaggioComunicazione("Premi tasto telecomando !", False, False)
                ' The port is opened on demand. Esci calls stop_lettura whenever the port is open.
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                Stop_prog.Visible = True
                ' The read request is two bytes: a length of 2 followed by the command byte 230.
                Tx_Telec(0) = 2 '1byte
                Tx_Telec(1) = 230 'Tx
                ' Stale bytes from an earlier exchange are discarded so they cannot be taken for
                ' this reply.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Tx_Telec, 0, 2)
                'aspetto arrivo chiave potrebbe essere un operatore vedo se c'è sullutlimo byte app
                If presenza_rs232(14, 10) = True Then
                    ' Bytes 7 and 8 form the remote's 16-bit serial number. Zero means the remote
                    ' was never initialised.
                    If Var_instring(7) * 256 + Var_instring(8) = 0 Then
                        MessaggioComunicazione("Telecomando mai inizializato contatta il fornitore !", False, True)
                        GoTo Esci
                    End If
                    'SN IMP CLI CLI
                    '1  2  3  4   5
                    'BT   1 byte
                    '0   1   2    3   4   
                    'ABCCDDDDDD
                    'A = N imp
                    'B= esisti attiva tasto mult
                    'CC = simboli
                    'SN IMP CLI CLI
                    TelecRead(0) = Var_instring(9) '1 msb
                    ' The next steps unpack a 12-bit position. The low byte is the low nibble of
                    ' byte 9 followed by the high nibble of byte 10, and the high byte is the high
                    ' nibble of byte 9.
                    TelecRead(1) = Var_instring(10) '2 lsb
                    'A + bit cliente
                    TelecRead(0) = TelecRead(0) << 4
                    ' Shifting a Byte discards bits that leave the byte. For byte 9 = 0x12,
                    ' shifting left by 4 gives 0x20, and for byte 10 = 0x34, shifting right by 4
                    ' gives 0x03.
                    TelecRead(1) = TelecRead(1) >> 4
                    ' With those bytes the low part becomes 0x23 = 35.
                    TelecRead(1) = TelecRead(1) Or TelecRead(0)
                    'Nome Tele
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(0) = TelecRead(0) >> 4
                    ' High part 0x12 >> 4 = 1, so the position is 1*256 + 35 = 291, the same as
                    ' byte9*16 + (byte10 >> 4).
                    Posizione_Tele = TelecRead(0) * 256 + TelecRead(1)
                    NumeroTEL.Text = Posizione_Tele.ToString

                    'trovo il modo di funzionamento del telecomando 
                    costante = (Var_instring(10) And 12) >> 2
                    ' Bits 2 and 3 of byte 10 give the key mode. For byte 10 = 0x34 (52), 52 And
                    ' 12 = 4, and shifted right by 2 that is 1, meaning "TASTO 1". Modes 0 and 1
                    ' enable the key 1 panels, modes 2 and 3 enable the key 2 panels, and
                    ' Label_Tasto records the group used by later writes.
                    Select Case costante
                        Case 0 ' mascherato
                            Label_t1.Text = "TASTO 1 - doppioclik"
                            Panel_t1.Enabled = True
                            Panel_tc1.Enabled = True
                            Panel_t2.Enabled = False
                            Panel_tc2.Enabled = False
                            Label_Tasto.Text = "1"
                        Case 1
                            Label_t1.Text = "TASTO 1"
                            Panel_t1.Enabled = True
                            Panel_tc1.Enabled = True
                            Panel_t2.Enabled = False
                            Panel_tc2.Enabled = False
                            Label_Tasto.Text = "1"
                        Case 2
                            Label_t1.Text = "TASTO 2"
                            Panel_t1.Enabled = False
                            Panel_tc1.Enabled = False
                            Panel_t2.Enabled = True
                            Panel_tc2.Enabled = True
                            Label_Tasto.Text = "2"
                        Case 3 ' mascherato
                            Label_t1.Text = "TASTO 2 - doppioclik"
                            Panel_t1.Enabled = False
                            Panel_tc1.Enabled = False
                            Panel_t2.Enabled = True
                            Panel_tc2.Enabled = True
                            Label_Tasto.Text = "2"
                    End Select
                    ' A serial above 20000 gets masked fields and stops before any slot codes are
                    ' shown. The position decoded above is overwritten with asterisks.
                    If Var_instring(7) * 256 + Var_instring(8) > 20000 Then
                        MessaggioComunicazione("Telecomando Vecchia Licenza !", False, True)
                        Tele_serial.Text = "*****"
                        Battute.Text = "*****"
                        NumeroTEL.Text = "*****"
                        ' Only the three fields of the active key group are masked.
                        If costante = 0 Or costante = 1 Then
                            App_1t_leggi_testo.Text = "Vecchia versione"
                            App_2t_leggi_testo.Text = "Vecchia versione"
                            App_3t_leggi_testo.Text = "Vecchia versione"
                            App_1t_leggi.Text = "*****"
                            App_2t_leggi.Text = "*****"
                            App_3t_leggi.Text = "*****"
                        End If
                        If costante = 2 Or costante = 3 Then
                            App_4t_leggi_testo.Text = "Vecchia versione"
                            App_5t_leggi_testo.Text = "Vecchia versione"
                            App_6t_leggi_testo.Text = "Vecchia versione"
                            App_4t_leggi.Text = "*****"
                            App_5t_leggi.Text = "*****"
                            App_6t_leggi.Text = "*****"
                        End If
                        GoTo Esci
                    End If
                    ' The serial is shown only after the licence checks pass.
                    Num_chiavetta = Var_instring(7) * 256 + Var_instring(8)
                    Tele_serial.Text = Num_chiavetta.ToString
                    MessaggioComunicazione("Telecomando CYVIRIX riconosciuto!", False, True)
                    ' The press counter is 18 bits: the low 2 bits of byte 10, then bytes 11 and
                    ' 12. For byte 10 = 0x35, 11 = 2 and 12 = 5, that is 1*65536 + 2*256 + 5 =
                    ' 66053.
                    Battute_var = (Var_instring(10) And 3) * 65536 + Var_instring(11) * 256 + Var_instring(12)
                    Battute.Text = Battute_var.ToString
                    ' For key 1, reply bytes 1-2, 3-4 and 5-6 are application slots 1, 2 and 3.
                    ' For key 2 the same bytes are slots 4, 5 and 6.
                    If costante = 0 Or costante = 1 Then
                        'test campi se uguale a zero lo segno cosi la cella rimane bianca
                        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
                            App_1t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel1.Enabled = False
                        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
                            ' The integer is implicitly converted to text, and the yellow
                            ' background marks a programmed slot.
                            App_1t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
                            App_1t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel1.Enabled = True
                            'SELECT convertito in API Prg Modif
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_1t_leggi.Text))
                            ' The code is looked up in the Impianti table, and the first row's
                            ' Impianto name is shown. "No Archivio" means the code is on the
                            ' remote but not in the table.
                            If RS.Rows.Count <> 0 Then
                                App_1t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_1t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        ' Slot 2 comes from bytes 3 and 4 and follows the same display rules as
                        ' slot 1.
                        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
                            App_2t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel2.Enabled = False
                        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
                            App_2t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
                            App_2t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel2.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_2t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_2t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_2t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        ' Slot 3 comes from bytes 5 and 6.
                        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
                            App_3t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel3.Enabled = False
                        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
                            App_3t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
                            App_3t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel3.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_3t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_3t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_3t_leggi_testo.Text = "No Archivio"
                            End If
                        End If

                    End If
                    ' Key 2 reuses the same six reply bytes for slots 4 to 6.
                    If costante = 2 Or costante = 3 Then
                        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
                            App_4t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel4.Enabled = False
                        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
                            App_4t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
                            App_4t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel4.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_4t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_4t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_4t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
                            App_5t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel5.Enabled = False
                        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
                            App_5t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
                            App_5t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel5.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_5t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_5t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_5t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
                            App_6t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel6.Enabled = False
                        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
                            App_6t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
                            App_6t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel6.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_6t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_6t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_6t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                End If


                '************* Scrittura Tele ***********
            Case "Profili-Scrivi"
                'controllo campi

                MessaggioComunicazione("Premi tasto telecomando !", False, False)
                ' Writing a position first repeats the read so the current position and licence
                ' can be checked against the live remote.
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                Stop_prog.Visible = True
                Tx_Telec(0) = 2 '1byte
                Tx_Telec(1) = 230 'Tx
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Tx_Telec, 0, 2)
                ' Without a reply the Else branch reports that the system does not respond.
                If presenza_rs232(14, 10) = True Then
                    If Var_instring(7) * 256 + Var_instring(8) = 0 Then
                        MessaggioComunicazione("Telecomando mai inizializato contatta il fornitore !", False, True)
                        GoTo Esci
                    End If
                    ' Remotes with an old licence are read-only, so no position is written to
                    ' them.
                    If Var_instring(7) * 256 + Var_instring(8) > 20000 Then
                        MessaggioComunicazione("Telecomando Vecchia Licenza !", False, True)
                        GoTo Esci
                    End If
                    'SN IMP CLI CLI
                    '1  2  3  4   5
                    'BT   1 byte
                    '0   1   2    3   4   
                    'ABCCDDDDDD
                    'A = N imp
                    'B= esisti attiva tasto mult
                    'CC = simboli
                    'SN IMP CLI CLI
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(1) = Var_instring(10) '2 lsb
                    'A + bit cliente
                    TelecRead(0) = TelecRead(0) << 4
                    TelecRead(1) = TelecRead(1) >> 4
                    TelecRead(1) = TelecRead(1) Or TelecRead(0)
                    'Nome Tele
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(0) = TelecRead(0) >> 4
                    ' The current position is decoded exactly as in the read path.
                    Posizione_Tele = TelecRead(0) * 256 + TelecRead(1)
                    NumeroTEL.Text = Posizione_Tele.ToString
                    ' If the requested position equals the current one, there is nothing to write.
                    ' Non-numeric text reads as 0.
                    If Val(NumeroTEL_modifica.Text) = Posizione_Tele.ToString Then
                        MessaggioComunicazione("Nessuna Variazione da scrivere nel TAG !!!", False, True)
                        GoTo Esci
                    End If
                    ' Only positions 0 to 1999 are sent. Any other request is sent as position 0.
                    If Val(NumeroTEL_modifica.Text) >= 0 And Val(NumeroTEL_modifica.Text) < 2000 Then
                        ' Integer division splits the position. For 1000 that gives high byte 3
                        ' and low byte 232 (0xE8).
                        TelecSetH(0) = Int(Val(NumeroTEL_modifica.Text) \ 256)
                        TelecSetL(0) = Int(Val(NumeroTEL_modifica.Text) Mod 256)
                    Else
                        TelecSetH(0) = 0
                        TelecSetL(0) = 0
                    End If
                    ' The write frame has length 9, command 240 and subcommand 40 (position), then
                    ' the two position bytes and four zero pad bytes.
                    Tx_Telec(0) = 9
                    Tx_Telec(1) = 240
                    Tx_Telec(2) = 40 'write posizione Tele
                    Tx_Telec(3) = TelecSetH(0) '
                    Tx_Telec(4) = TelecSetL(0) '
                    Tx_Telec(5) = 0 '0
                    Tx_Telec(6) = 0 '0
                    Tx_Telec(7) = 0 '0
                    Tx_Telec(8) = 0 '0
                    ' Clears the input buffer so the check below sees only the remote's answer to
                    ' this write.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(Tx_Telec, 0, 9)
                    ' The remote's answer carries its stored data again, and it is decoded below
                    ' to confirm the write.
                    If presenza_rs232(14, 10) = False Then
                        MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
                        GoTo Esci
                    End If
                    ' Re-decodes the position the remote now reports, using the same nibble rules.
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(1) = Var_instring(10) '2 lsb
                    'A + bit cliente
                    TelecRead(0) = TelecRead(0) << 4
                    TelecRead(1) = TelecRead(1) >> 4
                    TelecRead(1) = TelecRead(1) Or TelecRead(0)
                    'Nome Tele
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(0) = TelecRead(0) >> 4
                    Posizione_Tele = TelecRead(0) * 256 + TelecRead(1)
                    ' The write succeeded only if both decoded parts equal what was sent. For 1000
                    ' the reply needs byte 9 = 0x3E and a high nibble of 8 in byte 10, giving high
                    ' 3 and low 0xE8.
                    If TelecSetH(0) = TelecRead(0) And TelecSetL(0) = TelecRead(1) Then
                        'messaggio
                        Programmatore_campi("Pulisci")
                        Application.DoEvents()

                        ' On success the form is cleared, then only the serial (highlighted) and
                        ' the new position are shown.
                        Num_chiavetta = Var_instring(7) * 256 + Var_instring(8)
                        Tele_serial.Text = Num_chiavetta.ToString
                        Tele_serial.BackColor = Color.Aquamarine
                        NumeroTEL.Text = Posizione_Tele.ToString
                        MessaggioComunicazione("Telecomando Programmato con successo !", False, True)
                    Else
                        ' The remote answered but holds a different position.
                        MessaggioComunicazione("ERRORE programmazione del Telecomando. Riprovare!", True, True)
                    End If
                Else
                    ' Covers the case where the initial read got no reply.
                    MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
                    GoTo Esci
                End If
            ' Writes the three application codes of one key group. The codes come from merging
            ' what the remote holds with the inserted card's values.
            Case "Service-Scrivi"
                'Scrittura Service
                TEL_Chiave(0) = 0
                TEL_Chiave(1) = 0
                TEL_Chiave(2) = 0
                ' The user is told which key to press, taken from the last read.
                MessaggioComunicazione("Premi il tasto n° " & Label_Tasto.Text & " del telecomando !", False, True)
                If porta_rs232.IsOpen = False Then porta_rs232.Open()
                Stop_prog.Visible = True
                Tx_Telec(0) = 2 '1byte
                Tx_Telec(1) = 230 'Tx
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Tx_Telec, 0, 2)
                ' This read waits with a second argument of 15 instead of 10. A missing reply
                ' stops here with a message.
                If presenza_rs232(14, 15) = False Then
                    MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
                    GoTo Esci
                End If
                If Var_instring(7) * 256 + Var_instring(8) = 0 Then
                    MessaggioComunicazione("Telecomando mai inizializato contatta il fornitore !", False, True)
                    GoTo Esci
                End If
                ' Remotes with an old licence are read-only.
                If Var_instring(7) * 256 + Var_instring(8) > 20000 Then
                    MessaggioComunicazione("Telecomando Vecchia Licenza solo lettura !!!", False, True)
                    GoTo Esci
                End If
                ' With no slot to clear, a slot that is already programmed on the remote may be
                ' overwritten only by the same card. If both values are nonzero and differ, the
                ' write is refused.
                If Valore_Azzeramento = 0 Then
                    'controllo nell'associazione 1 chiavetta 2 cardservice
                    '0123456
                    'SSNNNAB
                    'ABRIDIM
                    If Val(Label_Tasto.Text) = 1 Then
                        ' A slot that is empty on the remote, or that the card leaves at 0, passes
                        ' this check.
                        If Val(Var_instring(1) * 256 + Var_instring(2)) > 0 And ApplicazioneT_1 <> 0 Then
                            If Val(Var_instring(1) * 256 + Var_instring(2)) <> ApplicazioneT_1 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                        If Val(Var_instring(3) * 256 + Var_instring(4)) > 0 And ApplicazioneT_2 <> 0 Then
                            If Val(Var_instring(3) * 256 + Var_instring(4)) <> ApplicazioneT_2 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                        If Val(Var_instring(5) * 256 + Var_instring(6)) > 0 And ApplicazioneT_3 <> 0 Then
                            If Val(Var_instring(5) * 256 + Var_instring(6)) <> ApplicazioneT_3 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                    End If

                    ' The same rule applies to key 2 against card slots 4 to 6.
                    If Val(Label_Tasto.Text) = 2 Then
                        If Val(Var_instring(1) * 256 + Var_instring(2)) > 0 And ApplicazioneT_4 <> 0 Then
                            If Val(Var_instring(1) * 256 + Var_instring(2)) <> ApplicazioneT_4 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                        If Val(Var_instring(3) * 256 + Var_instring(4)) > 0 And ApplicazioneT_5 <> 0 Then
                            If Val(Var_instring(3) * 256 + Var_instring(4)) <> ApplicazioneT_5 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                        If Val(Var_instring(5) * 256 + Var_instring(6)) > 0 And ApplicazioneT_6 <> 0 Then
                            If Val(Var_instring(5) * 256 + Var_instring(6)) <> ApplicazioneT_6 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo Esci
                            End If
                        End If
                    End If

                ElseIf Valore_Azzeramento = 1 Then
                    'Verifica se è la card corretta e quella associata
                    If Val(Var_instring(1) * 256 + Var_instring(2)) <> ApplicazioneT_1 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        ' Clearing slot 1 needs the remote's slot 1 code to equal the card's
                        ' value, and then position records which slot is left at 0 below.
                        position = 1
                    End If
                ElseIf Valore_Azzeramento = 2 Then
                    ' Slot 2 is checked against bytes 3 and 4.
                    If Val(Var_instring(3) * 256 + Var_instring(4)) <> ApplicazioneT_2 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        position = 2
                    End If
                ElseIf Valore_Azzeramento = 3 Then
                    If Val(Var_instring(5) * 256 + Var_instring(6)) <> ApplicazioneT_3 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        position = 3
                    End If
                ElseIf Valore_Azzeramento = 4 Then
                    ' Slot 4 belongs to key 2 but is read from bytes 1 and 2, the same bytes as
                    ' slot 1.
                    If Val(Var_instring(1) * 256 + Var_instring(2)) <> ApplicazioneT_4 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        position = 4
                    End If
                ElseIf Valore_Azzeramento = 5 Then
                    If Val(Var_instring(3) * 256 + Var_instring(4)) <> ApplicazioneT_5 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        position = 5
                    End If
                ElseIf Valore_Azzeramento = 6 Then
                    If Val(Var_instring(5) * 256 + Var_instring(6)) <> ApplicazioneT_6 Then
                        MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                        GoTo Esci
                    Else
                        position = 6
                    End If
                End If



                ' The merge below decides each slot's outgoing code and whether anything changes.
                Controllo = False
                If Val(Label_Tasto.Text) = 1 Then
                    ' Command byte 10 writes the key 1 group.
                    costante = 10
                    ' The slot being cleared keeps TEL_Chiave(0) at 0, so 0 is written there.
                    If position = 1 Then
                        'se uguale 1 quindi annulla non cambiare niente
                        Controllo = True
                    Else
                        ' For each slot: if the remote is empty and the card has a code, the
                        ' card's code is written. If the codes differ, the remote's code is kept.
                        ' If they are equal, that code is kept and counts as a change. For example
                        ' remote 0 and card 57 gives 57, while remote 12 and card 0 gives 12.
                        If Var_instring(1) * 256 + Var_instring(2) = 0 And ApplicazioneT_1 <> 0 Then
                            TEL_Chiave(0) = ApplicazioneT_1
                            Controllo = True
                        ElseIf Var_instring(1) * 256 + Var_instring(2) <> ApplicazioneT_1 Then
                            ' A different code on the remote is kept unchanged, and it does not
                            ' set Controllo.
                            TEL_Chiave(0) = Var_instring(1) * 256 + Var_instring(2)
                        ElseIf Var_instring(1) * 256 + Var_instring(2) = ApplicazioneT_1 Then
                            TEL_Chiave(0) = ApplicazioneT_1
                            Controllo = True
                        End If
                    End If
                    ' Slot 2 follows the same rule using bytes 3 and 4.
                    If position = 2 Then
                        Controllo = True
                    Else
                        If Var_instring(3) * 256 + Var_instring(4) = 0 And ApplicazioneT_2 <> 0 Then
                            TEL_Chiave(1) = ApplicazioneT_2
                            Controllo = True
                        ElseIf Var_instring(3) * 256 + Var_instring(4) <> ApplicazioneT_2 Then
                            TEL_Chiave(1) = Var_instring(3) * 256 + Var_instring(4)
                        ElseIf Var_instring(3) * 256 + Var_instring(4) = ApplicazioneT_2 Then
                            TEL_Chiave(1) = ApplicazioneT_2
                            Controllo = True
                        End If
                    End If
                    ' Slot 3 follows the same rule using bytes 5 and 6.
                    If position = 3 Then
                        'se uguale 1 quindi annulla non cambiare niente
                        Controllo = True
                    Else
                        If Var_instring(5) * 256 + Var_instring(6) = 0 And ApplicazioneT_3 <> 0 Then
                            TEL_Chiave(2) = ApplicazioneT_3
                            Controllo = True
                        ElseIf Var_instring(5) * 256 + Var_instring(6) <> ApplicazioneT_3 Then
                            TEL_Chiave(2) = Var_instring(5) * 256 + Var_instring(6)
                        ElseIf Var_instring(5) * 256 + Var_instring(6) = ApplicazioneT_3 Then
                            TEL_Chiave(2) = ApplicazioneT_3
                            Controllo = True
                        End If
                    End If
                End If
                If Val(Label_Tasto.Text) = 2 Then
                    ' Command byte 20 writes the key 2 group.
                    costante = 20
                    If position = 4 Then
                        'se uguale 1 quindi annulla non cambiare niente
                        Controllo = True
                    Else
                        ' Slots 4 to 6 use the same merge against card values 4 to 6.
                        If Var_instring(1) * 256 + Var_instring(2) = 0 And ApplicazioneT_4 <> 0 Then
                            TEL_Chiave(0) = ApplicazioneT_4
                            Controllo = True
                        ElseIf Var_instring(1) * 256 + Var_instring(2) <> ApplicazioneT_4 Then
                            TEL_Chiave(0) = Var_instring(1) * 256 + Var_instring(2)
                        ElseIf Var_instring(1) * 256 + Var_instring(2) = ApplicazioneT_4 Then
                            TEL_Chiave(0) = ApplicazioneT_4
                            Controllo = True
                        End If
                    End If
                    If position = 5 Then
                        Controllo = True
                    Else
                        If Var_instring(3) * 256 + Var_instring(4) = 0 And ApplicazioneT_5 <> 0 Then
                            TEL_Chiave(1) = ApplicazioneT_5
                            Controllo = True
                        ElseIf Var_instring(3) * 256 + Var_instring(4) <> ApplicazioneT_5 Then
                            TEL_Chiave(1) = Var_instring(3) * 256 + Var_instring(4)
                        ElseIf Var_instring(3) * 256 + Var_instring(4) = ApplicazioneT_5 Then
                            TEL_Chiave(1) = ApplicazioneT_5
                            Controllo = True
                        End If
                    End If
                    If position = 6 Then
                        'se uguale 1 quindi annulla non cambiare niente
                        Controllo = True
                    Else
                        If Var_instring(5) * 256 + Var_instring(6) = 0 And ApplicazioneT_6 <> 0 Then
                            TEL_Chiave(2) = ApplicazioneT_6
                            Controllo = True
                        ElseIf Var_instring(5) * 256 + Var_instring(6) <> ApplicazioneT_6 Then
                            TEL_Chiave(2) = Var_instring(5) * 256 + Var_instring(6)
                        ElseIf Var_instring(5) * 256 + Var_instring(6) = ApplicazioneT_6 Then
                            TEL_Chiave(2) = ApplicazioneT_6
                            Controllo = True
                        End If
                    End If
                End If
                ' Controllo stays False when every slot keeps a nonzero remote code that differs
                ' from the card, or when Label_Tasto is neither 1 nor 2.
                If Controllo = False Then
                    MessaggioComunicazione("Nessuna Variazione da scrivere nel TAG !!!", False, True)
                    GoTo Esci
                End If
                ' Each code is split into high and low bytes. For 1234, Int(1234/256) = 4 and 1234
                ' Mod 256 = 210.
                TelecSetH(0) = Int(TEL_Chiave(0) / 256)
                TelecSetL(0) = Int(TEL_Chiave(0) Mod 256)
                TelecSetH(1) = Int(TEL_Chiave(1) / 256)
                TelecSetL(1) = Int(TEL_Chiave(1) Mod 256)
                TelecSetH(2) = Int(TEL_Chiave(2) / 256)
                TelecSetL(2) = Int(TEL_Chiave(2) Mod 256)
                ' The frame is length 9, command 240, the group command (10 or 20), then three
                ' high/low code pairs in slot order.
                Tx_Telec(0) = 9
                Tx_Telec(1) = 240
                Tx_Telec(2) = costante  'write service
                Tx_Telec(3) = TelecSetH(0) '
                Tx_Telec(4) = TelecSetL(0) '
                Tx_Telec(5) = TelecSetH(1) '
                Tx_Telec(6) = TelecSetL(1) '
                Tx_Telec(7) = TelecSetH(2) '
                Tx_Telec(8) = TelecSetL(2) '
                ' Clears the input buffer so only the answer to this write is checked.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Tx_Telec, 0, 9)

                'aspetto arrivo chiave potrebbe essere un operatore
                If presenza_rs232(14, 10) = False Then
                    MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
                    GoTo Esci
                End If
                'SN IMP CLI CLI
                '1  2  3  4   5
                'BT   1 byte
                '0   1   2    3   4   
                'ABCCDDDDDD
                'A = N imp
                'B= esisti attiva tasto mult
                'CC = simboli
                If TelecSetH(0) = Var_instring(1) And TelecSetL(0) = Var_instring(2) And TelecSetH(1) = Var_instring(3) And TelecSetL(1) = Var_instring(4) And TelecSetH(2) = Var_instring(5) And TelecSetL(2) = Var_instring(6) Then
                    'messaggio

                    Programmatore_campi("Pulisci")
                    ' Reached only when all six reply bytes equal the bytes sent. The form is then
                    ' cleared, redrawn and filled again from this reply.
                    Application.DoEvents()

                    'SN IMP CLI CLI
                    '1  2  3  4   5
                    'BT   1 byte
                    '0   1   2    3   4   
                    'ABCCDDDDDD
                    'A = N imp
                    'B= esisti attiva tasto mult
                    'CC = simboli
                    'SN IMP CLI CLI
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(1) = Var_instring(10) '2 lsb
                    'A + bit cliente
                    TelecRead(0) = TelecRead(0) << 4
                    TelecRead(1) = TelecRead(1) >> 4
                    TelecRead(1) = TelecRead(1) Or TelecRead(0)
                    'Nome Tele
                    TelecRead(0) = Var_instring(9) '1 msb
                    TelecRead(0) = TelecRead(0) >> 4
                    Posizione_Tele = TelecRead(0) * 256 + TelecRead(1)
                    NumeroTEL.Text = Posizione_Tele.ToString
                    ' The mode is decoded again, so Label_Tasto and the panels match the remote
                    ' after writing.
                    costante = (Var_instring(10) And 12) >> 2
                    Select Case costante
                        Case 0
                            Label_t1.Text = "TASTO 1 - doppioclik"
                            Panel_t1.Enabled = True
                            Panel_tc1.Enabled = True
                            Panel_t2.Enabled = False
                            Panel_tc2.Enabled = False
                            Label_Tasto.Text = "1"
                        Case 1
                            Label_t1.Text = "TASTO 1"
                            Panel_t1.Enabled = True
                            Panel_tc1.Enabled = True
                            Panel_t2.Enabled = False
                            Panel_tc2.Enabled = False
                            Label_Tasto.Text = "1"
                        Case 2
                            Label_t1.Text = "TASTO 2"
                            Panel_t1.Enabled = False
                            Panel_tc1.Enabled = False
                            Panel_t2.Enabled = True
                            Panel_tc2.Enabled = True
                            Label_Tasto.Text = "2"
                        Case 3
                            Label_t1.Text = "TASTO 2 - doppioclik"
                            Panel_t1.Enabled = False
                            Panel_tc1.Enabled = False
                            Panel_t2.Enabled = True
                            Panel_tc2.Enabled = True
                            Label_Tasto.Text = "2"
                    End Select
                    ' The press counter is decoded the same way as in the read path.
                    Battute_var = (Var_instring(10) And 3) * 65536 + Var_instring(11) * 256 + Var_instring(12)
                    Battute.Text = Battute_var.ToString
                    ' The serial is highlighted to mark a successful write.
                    Num_chiavetta = Var_instring(7) * 256 + Var_instring(8)
                    Tele_serial.Text = Num_chiavetta.ToString
                    Tele_serial.BackColor = Color.Aquamarine
                    ' Only the written key group's slots are refreshed and looked up in the table.
                    If Val(Label_Tasto.Text) = 1 Then
                        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
                            App_1t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel1.Enabled = False
                        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
                            App_1t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
                            App_1t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel1.Enabled = True
                            'SELECT convertito in API Prg Modif
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_1t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_1t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_1t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
                            App_2t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel2.Enabled = False
                        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
                            App_2t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
                            App_2t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel2.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_2t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_2t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_2t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
                            App_3t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel3.Enabled = False
                        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
                            App_3t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
                            App_3t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel3.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_3t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_3t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_3t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        ' Reported after the key 1 slots are shown.
                        MessaggioComunicazione("Tasto 1 Associato con successo!", False, True)
                    End If
                    ' The key 2 group is refreshed from the same reply bytes.
                    If Val(Label_Tasto.Text) = 2 Then
                        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
                            App_4t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel4.Enabled = False
                        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
                            App_4t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
                            App_4t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel4.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_4t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_4t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_4t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
                            App_5t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel5.Enabled = False
                        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
                            App_5t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
                            App_5t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel5.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_5t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_5t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_5t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
                            App_6t_leggi_testo.Text = "No Prog"
                            Button_Azzera_cardtel_nel6.Enabled = False
                        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
                            App_6t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
                            App_6t_leggi.BackColor = Color.Yellow
                            Button_Azzera_cardtel_nel6.Enabled = True
                            RS = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_6t_leggi.Text))
                            If RS.Rows.Count <> 0 Then
                                App_6t_leggi_testo.Text = RS.Rows(0)("Impianto")
                            Else
                                App_6t_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                        ' Reported after the key 2 slots are shown.
                        MessaggioComunicazione("Tasto 2 Associato con successo!", False, True)
                    End If
                Else
                    ' The remote answered but its codes differ from those sent.
                    MessaggioComunicazione("ERRORE nella programmazione Riprovare!", True, True)
                End If
        End Select

Esci:
        ' Common exit. The reading session is stopped only if the port was opened.
        If porta_rs232.IsOpen = True Then stop_lettura("Programmatore")
        ' Restores the idle picture whether the operation succeeded, was refused or failed.
        Picture_Tele.Image = Image.FromFile(Directory.GetCurrentDirectory & "/Resources/TELECOFF.png")
        ' Prevents normal flow from falling into the error handler.
        Exit Sub
err_:
        ' Shows the runtime error text to the user.
        MsgBox(Err.Description)
        ' Continues at Esci so the port and picture are still restored after an error.
        Resume Esci

    End Sub

End Class
