' Reads a proximity tag through the serial programmer and either shows what it holds or rewrites
' it. Programmatore_TAG sends a request, waits on presenza_rs232 and decodes Var_instring: five
' 16-bit application codes in bytes 1 to 10, a key number in 15 and 16, day, month and two-digit
' year in 17 to 19, and a serial number in 23 and 24. In write mode it checks the inserted card
' codes ApplicazioneB_1 to ApplicazioneB_5 against the tag, merges them with the form's edit
' fields into twenty bytes and sends them as five blocks. The write counts as done only if
' Var_instring then matches all twenty bytes. Every exit, a runtime error included, passes through
' the pippo label, which calls stop_lettura when the port is open and restores the idle badge
' picture.
Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scrivi picks the mode: False only fills the display from the tag, True writes it. Valore
    ''' matters only when writing: 0 merges every inserted card code into empty or matching slots,
    ''' while 1 to 5 names one slot that must already hold the inserted code and is then written
    ''' back as zero because its App entry is never filled.
    ''' </summary>
    Private Sub Programmatore_TAG(ByVal Scrivi As Boolean, ByVal Valore As Integer)
        ' Any runtime error, for example a Byte overflow from an oversized code or a date CDate
        ' cannot parse, jumps to pippo1, which shows the message and resumes at pippo so the
        ' cleanup still runs.
        On Error GoTo pippo1

        ' App(0) to App(4) receive the five application codes to write and App(5) the key number;
        ' a slot that is never assigned goes to the tag as zero.
        Dim App(5) As Integer
        ' Four parallel arrays hold the four data bytes of each of the five write blocks; index n
        ' is sent in block n+1, with byte_App3mni1 and byte_App3mni carrying the first value's
        ' high and low byte and byte_App3mni2 and byte_App3mni3 the second's.
        Dim byte_App3mni(4), byte_App3mni1(4), byte_App3mni2(4), byte_App3mni3(4) As Byte
        ' The four bytes of the number typed in Codice_Tag, most significant first; the same four
        ' go into every write frame.
        Dim byte_Codice0, byte_Codice1, byte_Codice2, byte_Codice3 As Byte
        ' Outgoing frame buffer; the request uses 2 bytes and each write frame 14.
        Dim rs232Data(200) As Byte
        ' Serial number from the reply, used only to refuse blank tags.
        Dim serial_C As Integer
        Dim data_g As Date
        ' Day, month and year-after-2000 bytes that block 5 writes back.
        Dim Iscrizione_gg As Byte
        Dim Iscrizione_mm As Byte
        Dim Iscrizione_aa As Byte
        ' TagControllato, Modificaiscrizione and modificachiave record whether the slots, the date
        ' or the key number give a reason to write; when all three stay False nothing is sent.
        Dim TagControllato As Boolean
        Dim Modificaiscrizione As Boolean = False
        Dim modificachiave As Boolean = False
        ' Slot number from Valore once its check passes; it stays 0 for Valore 0, so no slot is
        ' cleared in that case.
        Dim int_Chiamaappartamento As Integer = 0

        Dim tabellaRecord As DataTable
        ' Tag date as text, either dd/mm/20yy or Illimitata, later compared with the edit box as a
        ' string.
        Dim datavecchia As String


        ' The active badge picture is shown while the operation runs; pippo swaps in BadgeOFF.png
        ' on every exit.
        Picture_Badge.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Badge.png")

        ' Write mode checks the inserted card before any serial traffic, so a refusal here jumps
        ' to pippo with the port untouched.
        If Scrivi = True Then
            Panel_scrivi.Visible = False
            ButtonAzzeraBadge.Visible = False
            ' At least one inserted card code must be nonzero, otherwise there is nothing to
            ' associate.
            If ApplicazioneB_1 = 0 And ApplicazioneB_2 = 0 And ApplicazioneB_3 = 0 And ApplicazioneB_3 = 0 And ApplicazioneB_4 = 0 And ApplicazioneB_5 = 0 Then

                MessaggioComunicazione("Nessuna CARDService Inserita !!!", True, True)
                GoTo pippo
            End If
            ' For Valore 1 to 5 the inserted code for that slot must be nonzero and equal to the
            ' number in the matching App_nc_leggi box, which this method's read mode fills in;
            ' Valore 0 passes here unchecked.
            Select Case Valore
                Case 1
                    ' Val turns the box text into a number, so an empty box gives 0 and fails
                    ' unless the inserted code is also 0, which the Or refuses anyway.
                    If Not ApplicazioneB_1 = Val(App_1c_leggi.Text) Or ApplicazioneB_1 = 0 Then
                        MessaggioComunicazione("Errore CARDService Inserita Ap 1 !!!", True, True)
                        GoTo pippo
                    End If
                Case 2
                    If Not ApplicazioneB_2 = Val(App_2c_leggi.Text) Or ApplicazioneB_2 = 0 Then
                        MessaggioComunicazione("Errore CARDService Inserita Ap 2 !!!", True, True)
                        GoTo pippo
                    End If
                Case 3
                    If Not ApplicazioneB_3 = Val(App_3c_leggi.Text) Or ApplicazioneB_3 = 0 Then
                        MessaggioComunicazione("Errore CARDService Inserita Ap 3 !!!", True, True)
                        GoTo pippo
                    End If
                Case 4
                    If Not ApplicazioneB_4 = Val(App_4c_leggi.Text) Or ApplicazioneB_4 = 0 Then
                        MessaggioComunicazione("Errore CARDService Inserita Ap 4 !!!", True, True)
                        GoTo pippo
                    End If
                Case 5
                    If Not ApplicazioneB_5 = Val(App_5c_leggi.Text) Or ApplicazioneB_5 = 0 Then
                        MessaggioComunicazione("Errore CARDService Inserita Ap 5 !!!", True, True)
                        GoTo pippo
                    End If
            End Select
        End If

        ' All six entries start at zero; the merge below relies on unassigned slots being written
        ' as zero.
        App(0) = 0
        App(1) = 0
        App(2) = 0
        App(3) = 0
        App(4) = 0
        App(5) = 0

        ' Clear the form fields and let the window repaint before the blocking wait for the serial
        ' reply.
        Programmatore_campi("Pulisci")
        Application.DoEvents()

        MessaggioComunicazione("Avvicinare un TAG al programmatore!", False, True)
        ' The port is opened on demand; from here on any exit reaches stop_lettura through pippo.
        If porta_rs232.IsOpen = False Then porta_rs232.Open()

        Stop_prog.Visible = True

        ' Two-byte request sent before anything is decoded; the reply is examined only when
        ' presenza_rs232 returns True.
        rs232Data(0) = 2
        rs232Data(1) = &HD2
        ' Drop stale input so bytes left from an earlier exchange cannot be taken for this reply.
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(rs232Data, 0, 2)
        ' When presenza_rs232(25, 15) returns False the whole decode and write are skipped and the
        ' method goes straight to cleanup.
        If presenza_rs232(25, 15) = True Then

            ' A tag whose bytes 21 and 22 are both 5 is refused in read and write mode alike.
            If Var_instring(21) = &H5 And Var_instring(22) = &H5 Then
                MessaggioComunicazione("TAG di Servizio non progammabile!", False, True)
                GoTo pippo
            End If
            ' Serial number is bytes 23 and 24, high byte first: 0x12 and 0x34 give 18*256+52 =
            ' 4660. Both 0 and 65535 are refused.
            serial_C = CInt(Var_instring(23)) * 256 + CInt(Var_instring(24))
            If serial_C = 0 Or serial_C = 65535 Then
                MessaggioComunicazione("TAG mai inizializato contatta il fornitore !", False, True)
                GoTo pippo
            End If
            Dim datagg As String
            Dim datamm As String


            ' Bytes 17 to 19 hold day, month and years after 2000; all three zero means no expiry
            ' and is shown as Illimitata.
            If Var_instring(17) = 0 And Var_instring(18) = 0 And Var_instring(19) = 0 Then
                datavecchia = "Illimitata"
            Else
                ' Format with an empty pattern gives the plain number, so one-digit day and month
                ' get a leading zero: day 5, month 3, year 24 becomes 05/03/2024.
                datagg = Format(Var_instring(17), "")
                If Len(datagg) = 1 Then datagg = "0" & Format(Var_instring(17), "")
                datamm = Format(Var_instring(18), "")
                If Len(datamm) = 1 Then datamm = "0" & Format(Var_instring(18), "")
                datavecchia = datagg & "/" & datamm & "/" & "20" & Format(Var_instring(19), "")
            End If
            ' Read mode: fill the display from the reply and look up each nonzero slot code in the
            ' Impianti table.
            If Scrivi = False Then
                Badge_serial.Text = CInt(Var_instring(23)) * 256 + CInt(Var_instring(24))
                ' Key number is bytes 15 and 16, high byte first.
                NumeroChiave.Text = CInt(Var_instring(15)) * 256 + CInt(Var_instring(16))
                Data_ritiro.ForeColor = System.Drawing.Color.Black
                Data_ritiro.Text = datavecchia

                ' Slot 1 is bytes 1 and 2, high byte first. Zero shows No Prog and disables its
                ' clear button; otherwise the code is shown on yellow, the button is enabled and
                ' the Impianto column of the first row found for that code is shown, or No
                ' Archivio when no row matches.
                If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) = 0 Then
                    App_1c_leggi_testo.Text = "No Prog"
                    Button_Azzera_card_nel1.Enabled = False
                Else
                    If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) > 0 Then
                        App_1c_leggi.Text = CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))
                        App_1c_leggi.BackColor = System.Drawing.Color.Yellow
                        Button_Azzera_card_nel1.Enabled = True
                        tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_1c_leggi.Text))
                        If tabellaRecord.Rows.Count <> 0 Then
                            App_1c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                        Else
                            App_1c_leggi_testo.Text = "No Archivio"
                        End If
                    End If
                End If
                ' Slots 2 to 5 repeat the same steps on bytes 3-4, 5-6, 7-8 and 9-10 with their
                ' own boxes and buttons.
                If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) = 0 Then
                    App_2c_leggi_testo.Text = "No Prog"
                    Button_Azzera_card_nel2.Enabled = False
                Else
                    If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) > 0 Then
                        App_2c_leggi.Text = CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))
                        App_2c_leggi.BackColor = System.Drawing.Color.Yellow
                        Button_Azzera_card_nel2.Enabled = True
                        tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_2c_leggi.Text))
                        If tabellaRecord.Rows.Count <> 0 Then
                            App_2c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                        Else
                            App_2c_leggi_testo.Text = "No Archivio"
                        End If
                    End If
                End If
                If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) = 0 Then
                    App_3c_leggi_testo.Text = "No Prog"
                    Button_Azzera_card_nel3.Enabled = False
                Else
                    If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) > 0 Then
                        App_3c_leggi.Text = CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))
                        App_3c_leggi.BackColor = System.Drawing.Color.Yellow
                        Button_Azzera_card_nel3.Enabled = True
                        tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_3c_leggi.Text))
                        If tabellaRecord.Rows.Count <> 0 Then
                            App_3c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                        Else
                            App_3c_leggi_testo.Text = "No Archivio"
                        End If
                    End If
                End If
                If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) = 0 Then
                    App_4c_leggi_testo.Text = "No Prog"
                    Button_Azzera_card_nel4.Enabled = False
                Else
                    If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) > 0 Then
                        App_4c_leggi.Text = CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))
                        App_4c_leggi.BackColor = System.Drawing.Color.Yellow
                        Button_Azzera_card_nel4.Enabled = True
                        tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_4c_leggi.Text))
                        If tabellaRecord.Rows.Count <> 0 Then
                            App_4c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                        Else
                            App_4c_leggi_testo.Text = "No Archivio"
                        End If
                    End If
                End If
                If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) = 0 Then
                    App_5c_leggi_testo.Text = "No Prog"
                    Button_Azzera_card_nel5.Enabled = False
                Else
                    If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) > 0 Then
                        App_5c_leggi.Text = CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))
                        App_5c_leggi.BackColor = System.Drawing.Color.Yellow
                        Button_Azzera_card_nel5.Enabled = True
                        tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_5c_leggi.Text))
                        If tabellaRecord.Rows.Count <> 0 Then
                            App_5c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                        Else
                            App_5c_leggi_testo.Text = "No Archivio"
                        End If
                    End If
                End If
            Else
                ' Write mode: first make sure the tag belongs with the inserted card before
                ' anything is built.
                Select Case Valore

                    ' Valore 0 refuses the tag if any slot holds a nonzero code that differs from
                    ' a nonzero inserted code for the same slot; a slot that is zero on either
                    ' side passes.
                    Case 0
                        If Val(CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))) > 0 And Not ApplicazioneB_1 = 0 Then
                            If Not Val(CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))) = ApplicazioneB_1 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo pippo
                            End If
                        End If
                        If Val(CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))) > 0 And Not ApplicazioneB_2 = 0 Then
                            If Not Val(CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))) = ApplicazioneB_2 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo pippo
                            End If
                        End If
                        If Val(CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))) > 0 And Not ApplicazioneB_3 = 0 Then
                            If Not Val(CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))) = ApplicazioneB_3 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo pippo
                            End If
                        End If
                        If Val(CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))) > 0 And Not ApplicazioneB_4 = 0 Then
                            If Not Val(CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))) = ApplicazioneB_4 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo pippo
                            End If
                        End If
                        If Val(CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))) > 0 And Not ApplicazioneB_5 = 0 Then
                            If Not Val(CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))) = ApplicazioneB_5 Then
                                MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                                GoTo pippo
                            End If
                        End If

                    ' Valore 1 to 5 require the named slot to hold exactly the inserted code, then
                    ' remember that slot in int_Chiamaappartamento.
                    Case 1
                        If Not Val(CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))) = ApplicazioneB_1 Then
                            MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                            GoTo pippo
                        End If
                        int_Chiamaappartamento = 1
                    Case 2
                        If Not Val(CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))) = ApplicazioneB_2 Then
                            MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                            GoTo pippo
                        End If
                        int_Chiamaappartamento = 2
                    Case 3
                        If Not Val(CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))) = ApplicazioneB_3 Then
                            MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                            GoTo pippo
                        End If
                        int_Chiamaappartamento = 3
                    Case 4
                        If Not Val(CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))) = ApplicazioneB_4 Then
                            MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                            GoTo pippo
                        End If
                        int_Chiamaappartamento = 4
                    Case 5
                        If Not Val(CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))) = ApplicazioneB_5 Then
                            MessaggioComunicazione("Inserisci la CARDService Associata !!", True, True)
                            GoTo pippo
                        End If
                        int_Chiamaappartamento = 5
                End Select

                TagControllato = False
                Modificaiscrizione = False
                modificachiave = False

                ' Split the number in Codice_Tag into four bytes, most significant first. For
                ' 305419896 this gives 18, 52, 86 and 120, since 18*16777216 + 52*65536 + 86*256 +
                ' 120 = 305419896. Text Val cannot read gives 0, and a value of 2^32 or more
                ' overflows byte_Codice0 and lands in pippo1.
                byte_Codice0 = Int(Val(Codice_Tag.Text) / 16777216)
                byte_Codice1 = Int((Val(Codice_Tag.Text) - byte_Codice0 * 16777216) / 65536)
                byte_Codice2 = Int((Val(Codice_Tag.Text) - byte_Codice0 * 16777216 - byte_Codice1 * 65536) / 256)
                byte_Codice3 = Val(Codice_Tag.Text) - byte_Codice0 * 16777216 - byte_Codice1 * 65536 - byte_Codice2 * 256

                ' Slot 1 merge. The slot named by int_Chiamaappartamento leaves App(0) at zero and
                ' so is cleared. Otherwise a zero tag slot takes a nonzero inserted code, a tag
                ' slot equal to the inserted code is kept (both zero included), and a different
                ' code is copied back unchanged. Only that last case leaves TagControllato alone.
                ' With ApplicazioneB_1 = 1000, a tag value of 0 gives App(0) = 1000, while 700
                ' keeps App(0) = 700.
                If int_Chiamaappartamento = 1 Then
                    TagControllato = True
                Else
                    If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) = 0 And Not ApplicazioneB_1 = 0 Then
                        App(0) = ApplicazioneB_1
                        TagControllato = True
                    Else
                        If Not CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) = ApplicazioneB_1 Then
                            App(0) = CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))
                        Else
                            If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) = ApplicazioneB_1 Then
                                App(0) = ApplicazioneB_1
                                TagControllato = True
                            End If
                        End If
                    End If
                End If

                ' Slots 2 to 5 follow the same rule into App(1) to App(4).
                If int_Chiamaappartamento = 2 Then
                    TagControllato = True
                Else
                    If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) = 0 And Not ApplicazioneB_2 = 0 Then
                        App(1) = ApplicazioneB_2
                        TagControllato = True
                    Else
                        If Not CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) = ApplicazioneB_2 Then
                            App(1) = CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))
                        Else
                            If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) = ApplicazioneB_2 Then
                                App(1) = ApplicazioneB_2
                                TagControllato = True
                            End If
                        End If
                    End If
                End If
                If int_Chiamaappartamento = 3 Then
                    TagControllato = True
                Else
                    If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) = 0 And Not ApplicazioneB_3 = 0 Then
                        App(2) = ApplicazioneB_3
                        TagControllato = True
                    Else
                        If Not CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) = ApplicazioneB_3 Then
                            App(2) = CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))
                        Else
                            If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) = ApplicazioneB_3 Then
                                App(2) = ApplicazioneB_3
                                TagControllato = True
                            End If
                        End If
                    End If
                End If

                If int_Chiamaappartamento = 4 Then
                    TagControllato = True
                Else
                    If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) = 0 And Not ApplicazioneB_4 = 0 Then
                        App(3) = ApplicazioneB_4
                        TagControllato = True
                    Else
                        If Not CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) = ApplicazioneB_4 Then
                            App(3) = CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))
                        Else
                            If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) = ApplicazioneB_4 Then
                                App(3) = ApplicazioneB_4
                                TagControllato = True
                            End If
                        End If
                    End If
                End If

                If int_Chiamaappartamento = 5 Then
                    TagControllato = True
                Else
                    If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) = 0 And Not ApplicazioneB_5 = 0 Then
                        App(4) = ApplicazioneB_5
                        TagControllato = True
                    Else
                        If Not CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) = ApplicazioneB_5 Then
                            App(4) = CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))
                        Else
                            If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) = ApplicazioneB_5 Then
                                App(4) = ApplicazioneB_5
                                TagControllato = True
                            End If
                        End If
                    End If
                End If


                'data d'Iscrizione
                If Not datavecchia = Textdata_modifica.Text Then
                    ' Any textual difference counts as a change, so 5/3/2024 against 05/03/2024 is
                    ' rewritten even though the date is the same. An empty box or Illimitata
                    ' stores three zeros and normalises the box; anything else goes through CDate
                    ' and keeps the year modulo 2000, so 2024 is stored as 24.
                    Modificaiscrizione = True
                    If Textdata_modifica.Text = "Illimitata" Or Len(Textdata_modifica.Text) = 0 Then
                        Textdata_modifica.Text = "Illimitata"
                        Iscrizione_gg = 0
                        Iscrizione_mm = 0
                        Iscrizione_aa = 0
                    Else
                        data_g = CDate(Textdata_modifica.Text)
                        Iscrizione_gg = data_g.Day
                        Iscrizione_mm = data_g.Month
                        Iscrizione_aa = data_g.Year Mod 2000
                    End If
                Else
                    ' An unchanged date keeps the one the badge holds.
                    Iscrizione_gg = Var_instring(17)
                    Iscrizione_mm = Var_instring(18)
                    Iscrizione_aa = Var_instring(19)
                End If

                'Numerazione Chiave
                If Val(Numero_chiave_modifica.Text) <> CInt(Var_instring(15)) * 256 + CInt(Var_instring(16)) Then
                    ' A key number different from bytes 15 and 16 marks a change; only 0 to 1999
                    ' is written as typed, and anything else, such as 2500 or -5, is written as 0.
                    ' An unchanged key keeps the tag's own value.
                    modificachiave = True
                    If Val(Numero_chiave_modifica.Text) >= 0 And Val(Numero_chiave_modifica.Text) < 2000 Then
                        App(5) = Val(Numero_chiave_modifica.Text)
                    Else
                        App(5) = 0
                    End If
                Else
                    App(5) = CInt(Var_instring(15)) * 256 + CInt(Var_instring(16))
                End If
                ' Nothing is sent when no slot set TagControllato and neither the date nor the key
                ' changed.
                If TagControllato = False And Modificaiscrizione = False And modificachiave = False Then
                    MessaggioComunicazione("Nessuna Variazione da scrivere nel TAG !!!", False, True)
                    GoTo pippo
                End If
                ' Pack the values into five four-byte blocks laid out like tag bytes 1 to 20:
                ' block 1 holds slots 1 and 2, block 2 slots 3 and 4, block 3 slot 5 and two
                ' zeros, block 4 two zeros and the key, block 5 day, month, year and a zero. Each
                ' value is split high byte first, so 1000 becomes 3 and 232.
                byte_App3mni1(0) = Int(App(0) / 256)
                byte_App3mni(0) = Int(App(0) Mod 256)
                byte_App3mni2(0) = Int(App(1) / 256)
                byte_App3mni3(0) = Int(App(1) Mod 256)

                byte_App3mni1(1) = Int(App(2) / 256)
                byte_App3mni(1) = Int(App(2) Mod 256)
                byte_App3mni2(1) = Int(App(3) / 256)
                byte_App3mni3(1) = Int(App(3) Mod 256)

                byte_App3mni1(2) = Int(App(4) / 256)
                byte_App3mni(2) = Int(App(4) Mod 256)
                byte_App3mni2(2) = 0
                byte_App3mni3(2) = 0

                byte_App3mni1(3) = 0
                byte_App3mni(3) = 0
                byte_App3mni2(3) = Int(App(5) / 256)
                byte_App3mni3(3) = Int(App(5) Mod 256)

                byte_App3mni1(4) = Iscrizione_gg
                byte_App3mni(4) = Iscrizione_mm
                byte_App3mni2(4) = Iscrizione_aa
                byte_App3mni3(4) = 0

                ' One 14-byte frame per block: bytes 0 to 4 are fixed, byte 5 is the block number
                ' 1 to 5, bytes 6 to 9 the Codice_Tag bytes and bytes 10 to 13 that block's data.
                Dim ind_granted As Integer
                For ind_granted = 0 To 4
                    rs232Data(0) = &HE
                    rs232Data(1) = &H64
                    rs232Data(2) = &H1
                    rs232Data(3) = &H1
                    rs232Data(4) = &H1
                    rs232Data(5) = ind_granted + 1
                    rs232Data(6) = byte_Codice0
                    rs232Data(7) = byte_Codice1
                    rs232Data(8) = byte_Codice2
                    rs232Data(9) = byte_Codice3
                    rs232Data(10) = byte_App3mni1(ind_granted)
                    rs232Data(11) = byte_App3mni(ind_granted)
                    rs232Data(12) = byte_App3mni2(ind_granted)
                    rs232Data(13) = byte_App3mni3(ind_granted)
                    ' Discard stale input before each frame so every reply is waited for afresh.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(rs232Data, 0, 14)
                    ' The loop stops at the first block without a reply from presenza_rs232(25,
                    ' 10); later blocks are not sent and the comparison below decides the outcome.
                    If presenza_rs232(25, 10) = False Then
                        Exit For
                    End If
                Next
                ' Success requires each of the twenty bytes just built to equal Var_instring bytes
                ' 1 to 20 as they stand at this point; any difference reports a programming error
                ' and asks for a retry.
                If byte_App3mni1(0) = Var_instring(1) And byte_App3mni(0) = Var_instring(2) And byte_App3mni2(0) = Var_instring(3) And byte_App3mni3(0) = Var_instring(4) And
                    byte_App3mni1(1) = Var_instring(5) And byte_App3mni(1) = Var_instring(6) And byte_App3mni2(1) = Var_instring(7) And byte_App3mni3(1) = Var_instring(8) And
                        byte_App3mni1(2) = Var_instring(9) And byte_App3mni(2) = Var_instring(10) And byte_App3mni2(2) = Var_instring(11) And byte_App3mni3(2) = Var_instring(12) And
                            byte_App3mni1(3) = Var_instring(13) And byte_App3mni(3) = Var_instring(14) And byte_App3mni2(3) = Var_instring(15) And byte_App3mni3(3) = Var_instring(16) And
                                byte_App3mni1(4) = Var_instring(17) And byte_App3mni(4) = Var_instring(18) And byte_App3mni2(4) = Var_instring(19) And byte_App3mni3(4) = Var_instring(20) Then
                    ' On success the display is rebuilt from Var_instring as in read mode, with
                    ' the serial highlighted in aquamarine.
                    Programmatore_campi("Pulisci")
                    Application.DoEvents()
                    Badge_serial.Text = CInt(Var_instring(23)) * 256 + CInt(Var_instring(24))
                    NumeroChiave.Text = CInt(Var_instring(15)) * 256 + CInt(Var_instring(16))
                    Badge_serial.BackColor = System.Drawing.Color.Aquamarine
                    Data_ritiro.ForeColor = System.Drawing.Color.Black
                    If Var_instring(17) = 0 And Var_instring(18) = 0 And Var_instring(19) = 0 Then
                        Data_ritiro.Text = "Illimitata"
                    Else
                        datagg = Format(Var_instring(17), "")
                        If Len(datagg) = 1 Then datagg = "0" & Format(Var_instring(17), "")
                        datamm = Format(Var_instring(18), "")
                        If Len(datamm) = 1 Then datamm = "0" & Format(Var_instring(18), "")
                        Data_ritiro.Text = datagg & "/" & datamm & "/" & "20" & Format(Var_instring(19), "")
                    End If
                    ' Same slot display as read mode; in this path a zero slot only shows No Prog
                    ' and its clear button is not touched.
                    If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) = 0 Then
                        App_1c_leggi_testo.Text = "No Prog"
                    Else
                        If CInt(Var_instring(1)) * 256 + CInt(Var_instring(2)) > 0 Then
                            App_1c_leggi.Text = CInt(Var_instring(1)) * 256 + CInt(Var_instring(2))
                            App_1c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel1.Enabled = True
                            tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_1c_leggi.Text))
                            If tabellaRecord.Rows.Count <> 0 Then
                                App_1c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                            Else
                                App_1c_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                    If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) = 0 Then
                        App_2c_leggi_testo.Text = "No Prog"
                    Else
                        If CInt(Var_instring(3)) * 256 + CInt(Var_instring(4)) > 0 Then
                            App_2c_leggi.Text = CInt(Var_instring(3)) * 256 + CInt(Var_instring(4))
                            App_2c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel2.Enabled = True
                            tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_2c_leggi.Text))
                            If tabellaRecord.Rows.Count <> 0 Then
                                App_2c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                            Else
                                App_2c_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                    If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) = 0 Then
                        App_3c_leggi_testo.Text = "No Prog"
                    Else
                        If CInt(Var_instring(5)) * 256 + CInt(Var_instring(6)) > 0 Then
                            App_3c_leggi.Text = CInt(Var_instring(5)) * 256 + CInt(Var_instring(6))
                            App_3c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel3.Enabled = True
                            tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_3c_leggi.Text))
                            If tabellaRecord.Rows.Count <> 0 Then
                                App_3c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                            Else
                                App_3c_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                    If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) = 0 Then
                        App_4c_leggi_testo.Text = "No Prog"
                    Else
                        If CInt(Var_instring(7)) * 256 + CInt(Var_instring(8)) > 0 Then
                            App_4c_leggi.Text = CInt(Var_instring(7)) * 256 + CInt(Var_instring(8))
                            App_4c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel4.Enabled = True
                            tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_4c_leggi.Text))
                            If tabellaRecord.Rows.Count <> 0 Then
                                App_4c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                            Else
                                App_4c_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                    If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) = 0 Then
                        App_5c_leggi_testo.Text = "No Prog"
                    Else
                        If CInt(Var_instring(9)) * 256 + CInt(Var_instring(10)) > 0 Then
                            App_5c_leggi.Text = CInt(Var_instring(9)) * 256 + CInt(Var_instring(10))
                            App_5c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel5.Enabled = True
                            tabellaRecord = Me.ImpiantiTableAdapter.Codice_GetDataBy(Val(App_5c_leggi.Text))
                            If tabellaRecord.Rows.Count <> 0 Then
                                App_5c_leggi_testo.Text = tabellaRecord.Rows(0)("Impianto")
                            Else
                                App_5c_leggi_testo.Text = "No Archivio"
                            End If
                        End If
                    End If
                    ' Reached only after the twenty-byte comparison has passed.
                    MessaggioComunicazione("TAG Associato con successo!", False, True)
                Else
                    MessaggioComunicazione("ERRORE nella programmazione Riprovare!", True, True)
                End If
            End If
        End If
' Common exit: each early GoTo, the normal end and the error handler's Resume all arrive here.
pippo:
        ' stop_lettura runs only when the port is open, which holds for every exit after the
        ' request was sent.
        If porta_rs232.IsOpen = True Then
            stop_lettura("Programmatore")
        End If


        ' Restore the idle picture; Exit Sub keeps the normal path from falling into the handler
        ' below.
        Picture_Badge.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/BadgeOFF.png")
        Exit Sub
' Error handler: shows the error text, then resumes at pippo so the port and picture are still
' dealt with.
pippo1:
        MsgBox(Err.Description)
        Resume pippo
    End Sub

End Class
