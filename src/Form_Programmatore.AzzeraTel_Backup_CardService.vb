' Reads one key of a remote control through a serial-connected device and shows the remote's
' serial, press counter and the three plant codes stored on that key. It also saves the plant
' table to a "^$"-delimited text file and loads it back. The key routine opens porta_rs232 if
' needed, sends two commands, checks each reply through presenza_rs232 and then reads the reply
' fields from Var_instring. Every path out of the key routine ends at a shared label that ends the
' serial reading and restores the idle picture. Export writes a record-count header, one line per
' row and a closing date line. Import reads that same layout and adds only rows whose Codice is
' not yet stored, sharing the Barra_parameter progress bar with export.
Imports System.IO.Ports
Imports System.IO
Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form
#Region "ROUTINE SETTAGGIO TASTI PER SISTEMI V3"
  ''' <summary>
  ''' Runs once the remote password box matches, asking the user to press the key shown in
  ''' Label_Tasto. It then reads the device reply and fills either slots 1–3 (key 1) or slots 4–6
  ''' (key 2). Every early exit, and any runtime error through passwordErr, goes to passwordescape.
  ''' </summary>
  Private Sub AzzeraTel_conPASS()
    On Error GoTo passwordErr
    Dim memo_adr(5) As Integer
    Dim Tel1STR(4) As Byte
    Dim Tel2STR(4) As Byte
    Dim Tel1STR_risp(4) As Byte
    Dim Tel2STR_risp(4) As Byte
    Dim Tel_risp(200) As Byte
    Dim stato As Boolean
    Dim Tasto As Integer
    ' The write panel and the clear button are hidden here, and nothing in this routine shows them
    ' again.
    Panel_scrivitel.Visible = False
    ButtonAzzeraTel.Visible = False
    Picture_Tele.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/TELEC.png")
    ' "-" in Label_Tasto means no remote has been read yet, so there is no key to ask for.
    If Me.Label_Tasto.Text = "-" Then
      MessaggioComunicazione("Nessun dato letto !!! ", False, True)
      GoTo passwordescape
    End If
    MessaggioComunicazione("Premi il tasto n° " & Me.Label_Tasto.Text & " del telecomando !", False, True)
    If Not porta_rs232.IsOpen Then porta_rs232.Open()
    Stop_prog.Visible = True
    ' PRENDE I CHECKSUM DI SINISTRA E DESTRA
    Tel_risp(0) = 2 : Tel_risp(1) = &HE6
    ' Stale input is discarded before each write so the reply that follows belongs to this
    ' command.
    porta_rs232.DiscardInBuffer()
    porta_rs232.Write(Tel_risp, 0, 2)
    stato = presenza_rs232(14, 15)
    If stato = False Then
      MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
      GoTo passwordescape
    End If
    '  NUMERO DI SERIALE DEL TELECOMANDO
    Dim NumMaxBadge As Integer
    ' Bytes 7 and 8 form a big-endian value, e.g. &H4E,&H20 gives 78*256+32 = 20000. That value is
    ' accepted, while 20001 or more is refused, and zero means the remote was never set up.
    NumMaxBadge = Var_instring(7) * 256 + Var_instring(8)
    If NumMaxBadge = 0 Then
      MessaggioComunicazione("Telecomando mai inizializato contatta il fornitore !", False, True)
      GoTo passwordescape
    End If
    If NumMaxBadge > 20000 Then
      MessaggioComunicazione("Telecomando Vecchia Licenza solo lettura !!!", False, True)
      GoTo passwordescape
    End If
    ' Only "1" and "2" set Tasto, so any other label text leaves it at 0 in the command byte.
    If Val(Me.Label_Tasto.Text) = 1 Then Tasto = 10
    If Val(Me.Label_Tasto.Text) = 2 Then Tasto = 20
    Tel_risp(0) = 9 : Tel_risp(1) = &HF0 : Tel_risp(2) = Tasto
    Tel_risp(3) = &H0 : Tel_risp(4) = &H0 : Tel_risp(5) = &H0 : Tel_risp(6) = &H0 : Tel_risp(7) = &H0 : Tel_risp(8) = &H0
    porta_rs232.DiscardInBuffer()
    porta_rs232.Write(Tel_risp, 0, 9)
    stato = presenza_rs232(14, 10)
    If stato = False Then
      MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
      GoTo passwordescape
    End If
    ' Byte pairs 1–2, 3–4 and 5–6 of the reply are compared with the local Tel1STR/Tel2STR arrays.
    ' A mismatch leaves through erroreprogrammazione without touching the fields.
    If Tel1STR(0) = Var_instring(1) And Tel2STR(0) = Var_instring(2) And Tel1STR(1) = Var_instring(3) And Tel2STR(1) = Var_instring(4) And Tel1STR(2) = Var_instring(5) And Tel2STR(2) = Var_instring(6) Then
      Programmatore_campi("Pulisci")
      Application.DoEvents()
      Dim NumSerBat As Integer
      Dim a As Byte
      Dim b As Byte
      '   ANALIZZARE IL NUMERO SERIALE DEL TELECOMANDO
      a = Var_instring(9)
      b = Var_instring(10)
      a = (a << 4)
      b = (b >> 4)
      b = b Or a
      a = Var_instring(9)
      a = (a >> 4)
      NumSerBat = a * 256 + b
      NumeroTEL.Text = NumSerBat.ToString
      ' Bits 2–3 of byte 10 pick the key and click mode, e.g. &H34 And &HC = 4, then >>2 gives 1
      ' ("TASTO 1"). This rewrites Label_Tasto, so the key reported by the remote, not the one
      ' requested, decides which slots are filled below.
      Select Case (Var_instring(10) And &HC) >> 2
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
      Dim NumBat As Integer
      ' The press counter is 18 bits: the low two bits of byte 10, then bytes 11 and 12. E.g.
      ' byte10=&H34, byte11=1, byte12=2 gives 0*65536+256+2 = 258.
      NumBat = (Var_instring(10) And &H3) * 65536 + Var_instring(11) * 256 + Var_instring(12)
      Battute.Text = NumBat.ToString
      ' Recomputed from the same bytes 7–8 checked earlier, this time for display.
      NumMaxBadge = Var_instring(7) * 256 + Var_instring(8)
      Tele_serial.Text = NumMaxBadge.ToString
      Tele_serial.BackColor = Color.Aquamarine
      '  scritura dei pulsanti e titoli
      Dim dati As DataTable
      ' Each non-zero code is looked up with Codice_GetDataBy. The first row's Impianto becomes
      ' the slot caption, or "No Archivio" when no row matches. A zero code shows "No Prog" and
      ' disables that slot's clear button.
      If Val(Me.Label_Tasto.Text) = 1 Then
        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
          App_1t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel1.Enabled = False
        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
          App_1t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
          With App_1t_leggi
            .BackColor = Color.Yellow
          End With
          Button_Azzera_cardtel_nel1.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_1t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_1t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_1t_leggi_testo.Text = "No Archivio"
          End If
        End If
        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
          App_2t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel2.Enabled = False
        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
          With App_2t_leggi
            App_2t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
            .BackColor = Color.Yellow

          End With
          Button_Azzera_cardtel_nel2.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_2t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_2t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_2t_leggi_testo.Text = "No Archivio"
          End If
        End If

        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
          App_3t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel3.Enabled = False
        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
          With App_3t_leggi
            App_3t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
            .BackColor = Color.Yellow

          End With
          Button_Azzera_cardtel_nel3.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_3t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_3t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_3t_leggi_testo.Text = "No Archivio"
          End If
        End If

        MessaggioComunicazione("Tasto 1 Associato con successo!", False, True)
      End If
      ' Same treatment as key 1, but the three codes go to slots 4, 5 and 6.
      If Val(Me.Label_Tasto.Text) = 2 Then
        If Var_instring(1) * 256 + Var_instring(2) = 0 Then
          App_4t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel4.Enabled = False
        ElseIf Var_instring(1) * 256 + Var_instring(2) > 0 Then
          App_4t_leggi.Text = Var_instring(1) * 256 + Var_instring(2)
          With App_4t_leggi
            .BackColor = Color.Yellow
          End With
          Button_Azzera_cardtel_nel4.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_4t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_4t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_4t_leggi_testo.Text = "No Archivio"
          End If
        End If

        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
          App_5t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel5.Enabled = False
        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
          With App_5t_leggi
            App_5t_leggi.Text = Var_instring(3) * 256 + Var_instring(4)
            .BackColor = Color.Yellow
          End With
          Button_Azzera_cardtel_nel5.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_5t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_5t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_5t_leggi_testo.Text = "No Archivio"
          End If
        End If

        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
          App_6t_leggi_testo.Text = "No Prog"
          Button_Azzera_cardtel_nel6.Enabled = False
        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
          With App_6t_leggi
            App_6t_leggi.Text = Var_instring(5) * 256 + Var_instring(6)
            .BackColor = Color.Yellow
          End With
          Button_Azzera_cardtel_nel6.Enabled = True
          dati = ImpiantiTableAdapter.Codice_GetDataBy(Val(App_6t_leggi.Text))
          If dati.Rows.Count <> 0 Then
            App_6t_leggi_testo.Text = dati.Rows(0).Item("Impianto")
          Else
            App_6t_leggi_testo.Text = "No Archivio"
          End If
        End If
        MessaggioComunicazione("Tasto 2 Associato con successo!", False, True)
      End If
    Else
GoTo erroreprogrammazione
    End If
passwordescape:
    ' stop_lettura is called only when the port is still open, so a failure to open the port does
    ' not reach it.
    If porta_rs232.IsOpen = True Then stop_lettura("Programmatore")
    Picture_Tele.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/TELECOFF.png")

    Exit Sub
' Any runtime error is shown and then resumed at the common exit, so the idle picture is restored
' even after a fault.
passwordErr:
    MsgBox(Err.Description)
    Resume passwordescape
erroreprogrammazione:
    MessaggioComunicazione("ERRORE nella programmazione Riprovare!", True, True)
    GoTo passwordescape
  End Sub
  ''' <summary>
  ''' Checked on every keystroke. The routine fires only when the whole text equals the fixed value,
  ''' and hiding the box prevents a second trigger from further typing.
  ''' </summary>
  Private Sub TextBox_pwb_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_pwb.TextChanged
    If TextBox_pwb.Text = "PASSWORD_PLACEHOLDER" Then
      Label_pwb.Visible = False
      TextBox_pwb.Visible = False
      AzzeraBag_conPASS()
    End If

  End Sub
  ''' <summary>
  ''' Same gate as the badge box, but it starts the remote-key reading routine.
  ''' </summary>
  Private Sub TextBox_pwt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_pwt.TextChanged
    If TextBox_pwt.Text = "PASSWORD_PLACEHOLDER" Then
      Label_pwt.Visible = False
      TextBox_pwt.Visible = False
      AzzeraTel_conPASS()
    End If
  End Sub
#End Region
#Region "ESPORTAZIONE DEL DB SU FILE "
  Private Sub TabControl_supporti_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl_supporti.SelectedIndexChanged
    On Error GoTo errore_casacampo
    Dim codice As Integer
    ' Tab 0 shows the badge picture, and any other tab index shows the remote picture.
    codice = TabControl_supporti.SelectedIndex
    Select Case codice
      Case 0
        Picture_Badge.Visible = True
        Picture_Tele.Visible = False
      Case Else
        Picture_Badge.Visible = False
        Picture_Tele.Visible = True
    End Select
motivo_elab:
    Exit Sub
errore_casacampo:
    MsgBox(Err.Description)
    Resume motivo_elab
  End Sub
  Private Sub Button_Esporta_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Esporta_file.Click
    Panel_Progetto.Visible = True
  End Sub
  Private Sub Button_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_File.Click
    Salva_Progetto_elabora("Scrivi")
  End Sub
  ''' <summary>
  ''' Returns True only after the user confirms, picks a file whose name contains ".txt" and the
  ''' export is started. Every other path returns the default False, and the panel stays open if the
  ''' name lacks ".txt".
  ''' </summary>
  Private Function Salva_Progetto_elabora(ByVal Richiesta As String) As Boolean
    Dim motivo As String
    Dim Amabile As Boolean
    Dim risposta As Integer
    Amabile = False
    motivo = "Crea una Copia Backup APPLICATIVI ? "
    risposta = MsgBox(motivo, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Decidi")
    Select Case risposta
      Case vbNo
        Panel_Progetto.Visible = False
        Exit Function
      Case vbYes
        Amabile = True
    End Select
    If Amabile = False Then Exit Function
    ' The suggested name has no extension, and the "*.txt" filter lets the dialog supply one.
    Save_File.FileName = "CardService-Backup "
    Save_File.InitialDirectory = "c:\swvimag\Quadevik\Proget\Applicativi"
    Save_File.Filter = "File dati (*.txt)|*.txt"
    Save_File.Title = "Save setup file"
    If Save_File.ShowDialog() = DialogResult.OK Then
      If InStr(Save_File.FileName, ".txt") = 0 Then Exit Function
      Esporta_File(Save_File.FileName)
      Salva_Progetto_elabora = True
    Else
      Salva_Progetto_elabora = False
      Panel_Progetto.Visible = False
    End If

  End Function
  ''' <summary>
  ''' The file layout is "PROGRAM", then "IMPIANTI" plus the row count, then one line per row, then
  ''' today's date. Importa_file reads exactly this order, and it uses the count to know how many
  ''' record lines to read.
  ''' </summary>
  Private Sub Esporta_File(ByVal nome_file As String)
    On Error GoTo ERR_A
    Dim record As Integer
    Dim filebag As IO.StreamWriter
    Dim tabella As DataTable
    Dim impianto As String
    Dim scrittura As String
    ' Without ".txt" in the name nothing is opened; control jumps straight to hiding the bar.
    If InStr(nome_file, ".txt") = 0 Then GoTo ERR_B

    filebag = New IO.StreamWriter(nome_file)
    ChangeProgBarColor(Barra_parameter, ProgressBarColor.Green)
    Barra_parameter.Value = 0
    Barra_parameter.Visible = True
    tabella = ImpiantiTableAdapter.GetData()
    filebag.WriteLine("PROGRAM")
    ' Format gives the bare number, e.g. three rows produce "IMPIANTI3".
    filebag.WriteLine("IMPIANTI" & Format(tabella.Rows.Count))
    If tabella.Rows.Count > 0 Then
      For record = 0 To tabella.Rows.Count - 1
        ' Each line is the 1-based index followed by four fields, each ended by "^$". A null field
        ' or a Codice of 0 or less leaves only the marker. E.g. Impianto "A", null Localita,
        ' Installatore "B", Codice 12 gives "1^$A^$^$B^$12^$".
        scrittura = Format(record + 1) & "^$"
        impianto = ""
        If IsDBNull(tabella.Rows(record).Item("Impianto")) = False Then
          impianto = tabella.Rows(record).Item("Impianto") + "^$"
        Else
          impianto = "^$"
        End If
        scrittura = scrittura & impianto
        impianto = ""
        If IsDBNull(tabella.Rows(record).Item("Localita")) = False Then
          impianto = tabella.Rows(record).Item("Localita") + "^$"
        Else
          impianto = "^$"
        End If
        scrittura = scrittura & impianto
        impianto = ""
        If IsDBNull(tabella.Rows(record).Item("Installatore")) = False Then
          impianto = tabella.Rows(record).Item("Installatore") + "^$"
        Else
          impianto = "^$"
        End If
        scrittura = scrittura & impianto
        impianto = ""
        If tabella.Rows(record).Item("Codice") > 0 Then
          impianto = tabella.Rows(record).Item("Codice").ToString & "^$"
        Else
          impianto = "^$"
        End If
        scrittura = scrittura & impianto
        filebag.WriteLine(scrittura)
        Aggiorna_Barra(Barra_parameter, 0, 100, record, tabella.Rows.Count)
      Next
    End If
    ' The date line closes the file and is also shown in the project label, and clearing
    ' modifica_database marks the data as saved.
    Data_proget.Text = CStr(Date.Today)
    filebag.WriteLine(Data_proget.Text)
    filebag.Flush()
    filebag.Close()
    modifica_database = False
    Panel_Progetto.Visible = False
    Label_progetto.Text = "CardService-Backup " & Data_proget.Text
ERR_B:
    Barra_parameter.Visible = False
    Exit Sub
' The writer is closed on error so the file handle is not kept open after the message.
ERR_A:
    MsgBox(Err.Description)
    If filebag IsNot Nothing Then filebag.Close()
    Resume ERR_B
  End Sub
  Private Sub Button_Importa_file_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Importa_file.Click
    Importa_file()
  End Sub
  ''' <summary>
  ''' Reads a file written by Esporta_File into a temporary four-column string table, then merges it
  ''' into DatiDataSet.Impianti. Rows whose Codice already exists in the database are skipped, not
  ''' overwritten.
  ''' </summary>
  Private Sub Importa_file()
    On Error GoTo errore_import
    Dim file As System.IO.StreamReader
    Dim linea As String
    Dim motivo As String
    Dim Risposta As Integer
    Dim aborto_caricamento As Boolean
    Dim TabellaImportata As DataTable
    TabellaImportata = New DataTable
    Panel_Progetto.Visible = False
    motivo = "Attenzione !!!!! Vuoi Integrare una copia Backup APPLICATIVI ?"
    Risposta = MsgBox(motivo, MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, "Decidi")
    Select Case Risposta
      Case vbNo
        GoTo esci
    End Select
    Open_File.FileName = ""
    Open_File.InitialDirectory = "c:\swvimag\Quadevik\Proget\Applicativi"
    Open_File.Filter = "File dati (*.txt)|*.txt"
    Open_File.FilterIndex = 1
    Open_File.Multiselect = False
    Dim AprireFile As Boolean
    ' If the dialog is cancelled, FileName stays empty and the ".txt" test just below sends
    ' control to esci.
    AprireFile = Open_File.ShowDialog()
    If InStr(Open_File.FileName, ".txt", CompareMethod.Text) = 0 Then GoTo esci
    Dim totriga As Integer
    file = New System.IO.StreamReader(Open_File.FileName)
    Dim Name_progetto As String
    ' Drops the last four characters (the extension), e.g. "Backup.txt" becomes "Backup".
    Name_progetto = Mid(Open_File.SafeFileName, 1, Len(Open_File.SafeFileName) - 4)
    Label_progetto.Text = "Elaborazione File " & Name_progetto
    ChangeProgBarColor(Barra_parameter, ProgressBarColor.Red)
    Barra_parameter.Value = 0
    Barra_parameter.Visible = True
    Dim Import_riga As DataRow
    Dim impianto As String
    Dim campo As String
    Dim riga_nuova As DataRow
    Dim DatiImpianto As DataTable
    DatiImpianto = ImpiantiTableAdapter.GetData
    With TabellaImportata
      Dim nuovacolonna As DataColumn
      nuovacolonna = New DataColumn
      nuovacolonna.DataType = Type.GetType("System.String")
      nuovacolonna.ColumnName = "Impianto"
      TabellaImportata.Columns.Add(nuovacolonna)

      Dim nuovacolonna1 As DataColumn
      nuovacolonna1 = New DataColumn
      nuovacolonna1.DataType = Type.GetType("System.String")
      nuovacolonna1.ColumnName = "Localita"
      TabellaImportata.Columns.Add(nuovacolonna1)
      Dim nuovacolonna2 As DataColumn
      nuovacolonna2 = New DataColumn
      nuovacolonna2.DataType = Type.GetType("System.String")
      nuovacolonna2.ColumnName = "Installatore"
      TabellaImportata.Columns.Add(nuovacolonna2)
      Dim nuovacolonna3 As DataColumn
      nuovacolonna3 = New DataColumn
      nuovacolonna3.DataType = Type.GetType("System.String")
      nuovacolonna3.ColumnName = "Codice"
      TabellaImportata.Columns.Add(nuovacolonna3)
    End With
    linea = file.ReadLine
    If linea = "PROGRAM" Then
      campo = "IMPIANTI"
      linea = file.ReadLine
      If Mid(linea, 1, Len(campo)) = "IMPIANTI" Then
        ' Stays True unless at least one record is parsed and merged, and then selects "File non
        ' completo" at the end.
        aborto_caricamento = True
        ' The count follows the "IMPIANTI" prefix, e.g. "IMPIANTI3" gives 3. A non-numeric tail
        ' gives 0, so no records are read.
        totriga = Val(Mid(linea, Len(campo) + 1, Len(linea) - Len(campo)))
        Dim inizio, finestringa As Integer
        Dim riga_letta As String
        Dim record As Integer

        inizio = 0
        For record = 0 To totriga - 1
          impianto = ""
          linea = file.ReadLine
          riga_letta = Mid(linea, 1, Len(linea))
          ' The first "$" closes the index field, which is read and then discarded. E.g. in
          ' "1^$A^$^$B^$12^$" it is at position 3, so the rest starts at position 4.
          inizio = InStr(riga_letta, "$")
          impianto = Mid(linea, 1, inizio - 1)
          Import_riga = TabellaImportata.NewRow()
          impianto = ""
          Import_riga("Impianto") = System.DBNull.Value
          finestringa = (inizio + 1)
          ' Using the whole line's length as the Mid count takes everything after the cut,
          ' whatever remains.
          riga_letta = Mid(riga_letta, finestringa, Len(linea))
          inizio = InStr(riga_letta, "$")
          ' decodifica_file_ORA receives the position of the next "$" and the remaining text. A
          ' non-empty result fills the column; otherwise the column keeps DBNull.
          impianto = decodifica_file_ORA(inizio, riga_letta)
          If impianto <> "" Then
            Import_riga("Impianto") = impianto
          End If
          impianto = ""
          Import_riga("Localita") = System.DBNull.Value
          finestringa = (inizio + 1)
          riga_letta = Mid(riga_letta, finestringa, Len(linea))
          inizio = InStr(riga_letta, "$")
          impianto = decodifica_file_ORA(inizio, riga_letta)
          If impianto <> "" Then
            Import_riga("Localita") = impianto
          End If
          impianto = ""
          Import_riga("Installatore") = System.DBNull.Value
          finestringa = (inizio + 1)
          riga_letta = Mid(riga_letta, finestringa, Len(linea))
          inizio = InStr(riga_letta, "$")
          impianto = decodifica_file_ORA(inizio, riga_letta)
          If impianto <> "" Then
            Import_riga("Installatore") = impianto
          End If
          Import_riga("Codice") = System.DBNull.Value
          impianto = ""
          finestringa = (inizio + 1)
          riga_letta = Mid(riga_letta, finestringa, Len(linea))
          inizio = InStr(riga_letta, "$")
          impianto = decodifica_file_ORA(inizio, riga_letta)
          If impianto <> "" Then
            Import_riga("Codice") = impianto
          End If
          TabellaImportata.Rows.Add(Import_riga)
          Aggiorna_Barra(Barra_parameter, 0, 50, record, totriga)
        Next
        If TabellaImportata.Rows.Count = 0 Then
          MsgBox("Attenzione !!!!! Nessun Dato Trovato")
        Else
          ' totriga is reused here to count rows actually added, which the summary message reports
          ' next to the rows read.
          totriga = 0
          Dim conta As Integer
          Dim RecCheck As DataTable
          For conta = 0 To (TabellaImportata.Rows.Count - 1)
            ' Only codes not yet in the database produce a new row, so importing the same file
            ' twice adds nothing the second time.
            RecCheck = ImpiantiTableAdapter.Codice_GetDataBy(Val(TabellaImportata.Rows(conta).Item("Codice")))
            If RecCheck.Rows.Count = 0 Then
              riga_nuova = Me.DatiDataSet.Impianti.NewRow()
              If Not (IsDBNull(TabellaImportata.Rows(conta).Item("Impianto"))) Then
                riga_nuova("Impianto") = TabellaImportata.Rows(conta).Item("Impianto")
              End If
              If Not (IsDBNull(TabellaImportata.Rows(conta).Item("Localita"))) Then
                riga_nuova("Localita") = TabellaImportata.Rows(conta).Item("Localita")
              End If
              If Not (IsDBNull(TabellaImportata.Rows(conta).Item("Installatore"))) Then
                riga_nuova("Installatore") = TabellaImportata.Rows(conta).Item("Installatore")
              End If
              If Not (IsDBNull(TabellaImportata.Rows(conta).Item("Codice"))) Then
                riga_nuova("Codice") = Val(TabellaImportata.Rows(conta).Item("Codice"))
              End If
              Me.DatiDataSet.Impianti.Rows.Add(riga_nuova)
              totriga = totriga + 1
            End If
            Aggiorna_Barra(Barra_parameter, 50, 100, conta, TabellaImportata.Rows.Count)
          Next
          ' Pending edits are committed first so Update writes the added rows. Fill then reloads
          ' the table from the database.
          Me.Validate()
          Impianti_BindingSource.EndEdit()
          ImpiantiTableAdapter.Update(Me.DatiDataSet.Impianti)
          ImpiantiTableAdapter.Fill(Me.DatiDataSet.Impianti)
          MsgBox("Applicativi !!! Caricati n° " & Format(TabellaImportata.Rows.Count) & " Aggiornati " & Format(totriga))

          aborto_caricamento = False
        End If
      End If
      If Not aborto_caricamento Then
        Data_proget.Text = ""
        ' The line after the records is the backup date. The next line is read and not used.
        linea = file.ReadLine()
        Data_proget.Text = linea
        linea = file.ReadLine()
        Label_progetto.Text = "CardService-Backup " & Data_proget.Text
      Else
        Label_progetto.Text = "File non completo"
      End If
      file.Close()
    Else  'riconosce il file corretto
      file.Close()
      MsgBox("Il file non è Compatibile")
    End If
esci:
    Barra_parameter.Visible = False
    Exit Sub
' The reader is closed on error, and control resumes at esci so the bar is hidden.
errore_import:
    MsgBox(Err.Description)
    If file IsNot Nothing Then file.Close()
    Resume esci
  End Sub
#End Region
#Region "INFORMAZIONI PROGRAMMA"
  Private Sub ParametriSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ParametriSW.Click
    ' Opens the info form modally, so this form waits until it closes.
    Form_info.ShowDialog()
  End Sub
#End Region
  Private Sub Button_riduci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_riduci.Click
    Me.WindowState = FormWindowState.Minimized
  End Sub
End Class
