' Reads and sets the clock of the selected node or of the master unit over the porta_rs232 serial
' line, and writes access profiles into a node. Orario either fills the Ora, Data and weekday
' fields from the unit's reply or sends those fields back, and App picks the node framing or the
' master framing. The edit handlers switch the read buttons' caption to "Modifica" and set
' Aggior_Nodi to "ORARIO", and the click handlers use that caption to ask Verifica_Connessione for
' a read or a write. AggiornaOrarioDAY copies the PC clock into the fields, and
' Scrivi_profilo_nodi sends one or two checksummed frames that enable or disable a profile. Orario
' and Scrivi_profilo_nodi open the port only when it is closed and close it again on exit, and
' each node frame carries its own length in byte 1 and an XOR of the earlier bytes as its last
' byte.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Richiesta "LEGGI" reads the clock and "SCRIVI" writes it, and App "NODO" or "MASTER" chooses
    ''' the target and its fields; any other Richiesta does nothing but detach and reattach the
    ''' handlers and close the port.
    ''' </summary>
    Private Sub Orario(ByVal Richiesta As String, ByVal App As String)

        On Error GoTo Errore
        Dim controllo_errore, ind2, ind3 As Byte
        Dim ind1 As Integer
        ' One buffer of 101 bytes is reused for every outgoing frame, and each Write sends only
        ' its first N bytes, so bytes left over from an earlier frame do no harm.
        Dim stringa_da_ricevere(100) As Byte
        Dim testo_ora, testo_data, giorno_settimana As String
        Dim minuti, ore As Byte
        Dim a As Integer

        ' The edit handlers are detached so that the field updates made here do not flip the
        ' captions to "Modifica"; every exit, including the error path through Resume Uscita,
        ' reaches Uscita, where they are attached again.
        RemoveHandler Ora.TextChanged, AddressOf Me.Ora_TextChanged
        RemoveHandler Data.TextChanged, AddressOf Me.Data_TextChanged
        RemoveHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged
        RemoveHandler Ora_Master.TextChanged, AddressOf Me.Ora_master_TextChanged
        RemoveHandler Data_Master.TextChanged, AddressOf Me.Data_master_TextChanged
        RemoveHandler Scegli_Settimana_Master.SelectedIndexChanged, AddressOf Me.Scegli_settimana_master_SelectedIndexChanged

        Select Case Richiesta

            Case "LEGGI"

                '-------apro la seriale se è necessario----------

                If App = "NODO" Then
                    ' The port is opened only if it is closed, and Uscita closes it again, so each
                    ' call is a self-contained session.
                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                    If presenza_rs232_nodo(Nodo_selezionato) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                    ' The node's acknowledgement must echo the node number in byte 0 and carry 4
                    ' in byte 1, otherwise the exchange stops here.
                    If Var_instring(0) <> CType(Nodo_selezionato, Double) Or Var_instring(1) <> 4 Then
                        MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                        GoTo Uscita
                    End If

                    '-----------------invio numero nodo--------------------------------
                    '-----com  :  altro nodo-------------
                    '-----dato :  no_dato----------------
                    controllo_errore = 0
                    ' The read request is node, length 4, command &H5A, then the XOR of those
                    ' three bytes; for node 3 that is 3 Xor 4 Xor &H5A = &H5D.
                    stringa_da_ricevere(0) = CType(Nodo_selezionato, Byte)
                    stringa_da_ricevere(1) = 4
                    stringa_da_ricevere(2) = &H5A
                    For ind1 = 0 To 2
                        controllo_errore = controllo_errore Xor stringa_da_ricevere(ind1)
                    Next
                    stringa_da_ricevere(3) = controllo_errore
                    ' The input buffer is cleared before each write so that stale bytes from the
                    ' previous exchange are not taken as the reply.
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(stringa_da_ricevere, 0, 4)
                    If presenza_rs232(11, 2) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                End If

                If App = "MASTER" Then
                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                    porta_rs232.DiscardInBuffer()
                    ' The master is addressed by a single zero byte, and its answer must begin
                    ' with &HFA and &H3 before any request is sent.
                    stringa_da_ricevere(0) = &H0
                    porta_rs232.Write(stringa_da_ricevere, 0, 1)
                    If presenza_rs232(3, 5) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                    If Var_instring(0) <> &HFA Or Var_instring(1) <> &H3 Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If

                    '-----------------invio tipo richiesta------------------------------
                    stringa_da_ricevere(0) = &HFD
                    ' The master request has a fixed content and no XOR byte; byte 1 still equals
                    ' the number of bytes written, 4.
                    stringa_da_ricevere(1) = &H4
                    stringa_da_ricevere(2) = &HFA
                    stringa_da_ricevere(3) = &H64
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(stringa_da_ricevere, 0, 4)
                    If presenza_rs232(11, 2) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                End If

                ' The reply gives hours in Var_instring(5) and minutes in Var_instring(4), each
                ' padded to two digits, so 7 and 5 become "07.05".
                testo_ora = ""
                If Var_instring(5) < 10 Then
                    testo_ora = "0" & Var_instring(5).ToString & "."
                Else
                    testo_ora = Var_instring(5).ToString & "."
                End If
                If Var_instring(4) < 10 Then
                    testo_ora = testo_ora & "0" & Var_instring(4).ToString
                Else
                    testo_ora = testo_ora & Var_instring(4).ToString
                End If

                ' Any weekday code outside 1 to 7 falls back to "Lunedi" because of this default.
                giorno_settimana = "Lunedi"
                Select Case Var_instring(6)
                    Case 1 : giorno_settimana = "Lunedi"
                    Case 2 : giorno_settimana = "Martedi"
                    Case 3 : giorno_settimana = "Mercoledi"
                    Case 4 : giorno_settimana = "Giovedi"
                    Case 5 : giorno_settimana = "Venerdi"
                    Case 6 : giorno_settimana = "Sabato"
                    Case 7 : giorno_settimana = "Domenica"
                End Select
                ' The date is built as day/month/year with "20" or "200" in front of the year
                ' offset, so 3, 9 and 8 give "03/09/2008" and 3, 9 and 15 give "03/09/2015".
                testo_data = ""
                If Var_instring(7) < 10 Then
                    testo_data = "0" & Var_instring(7).ToString & "/"
                Else
                    testo_data = Var_instring(7).ToString & "/"
                End If
                If Var_instring(8) < 10 Then
                    testo_data = testo_data & "0" & Var_instring(8).ToString & "/"
                Else
                    testo_data = testo_data & Var_instring(8).ToString & "/"
                End If
                If Var_instring(9) < 10 Then
                    testo_data = testo_data & "200" & Var_instring(9).ToString
                Else
                    testo_data = testo_data & "20" & Var_instring(9).ToString
                End If

                ' The caption "Time" means the next click on the button reads again, because
                ' nothing has been edited since.
                If App = "NODO" Then
                    Ora.Text = testo_ora
                    Data.Text = testo_data
                    Scegli_settimana.Text = giorno_settimana
                    Settimana.Text = giorno_settimana
                    Leggi_orario.Text = "Time"
                End If

                If App = "MASTER" Then
                    Ora_Master.Text = testo_ora
                    Data_Master.Text = testo_data
                    Scegli_Settimana_Master.Text = giorno_settimana
                    Settimana_master.Text = giorno_settimana
                    Leggi_orario_master.Text = "Time"
                End If

            Case "SCRIVI"

                '-------apro la seriale se è necessario------------------

                If App = "NODO" Then
                    ' The time must be at least five characters with the hours at positions 1-2
                    ' and the minutes at 4-5; only upper bounds are checked here, and a text that
                    ' is not a valid time fails later when it is converted to Date and goes to
                    ' Errore.
                    If Val(Mid(Ora.Text, 1, 2)) > 23 Or Val(Mid(Ora.Text, 4, 2)) > 59 Or Len(Ora.Text) < 5 Then
                        MessaggioComunicazione("Immettere un valore valido per il campo orario", True, True)
                        GoTo Uscita
                    End If
                    ' The date must be in dd/mm/yyyy form, at least ten characters long, with day
                    ' at most 31, month at most 12 and year at most 2100.
                    If Val(Mid(Data.Text, 1, 2)) > 31 Or Val(Mid(Data.Text, 4, 2)) > 12 Or Val(Mid(Data.Text, 7, 4)) > 2100 Or Len(Data.Text) < 10 Then
                        MessaggioComunicazione("Immettere un valore valido per il data", True, True)
                        GoTo Uscita
                    End If
                    If Scegli_settimana.SelectedIndex = -1 Then
                        MessaggioComunicazione("Immettere un valore valido per il giorno della settimana", True, True)
                        GoTo Uscita
                    End If
                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                    If presenza_rs232_nodo(Nodo_selezionato) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If

                    If Var_instring(0) <> CType(Nodo_selezionato, Double) Or Var_instring(1) <> 4 Then
                        MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                        GoTo Uscita
                    End If
                    '-----------------invio tipo richiesta------------------------------
                    '------MODIFICA-ORARIO------------------
                    '-----set di info-ora legale-----------
                    '-----dato3  : modo setting-----------
                    '-----dato2  : ora settimana ora min----
                    '-----dato1  : giorno mese anno---------
                    ore = CType(DateAndTime.Hour(CType(Ora.Text, Date)), Byte)
                    ' Hours and minutes come from converting the field text to a Date, so the
                    ' accepted text depends on that conversion; any failure jumps to Errore, which
                    ' shows the message and leaves through Uscita.
                    minuti = CType(DateAndTime.Minute(CType(Ora.Text, Date)), Byte)
                    ind2 = CType(DateAndTime.Day(CType(Data.Text, Date)), Byte)
                    ' The weekday code is the list index plus one, so the first item is sent as 1,
                    ' which matches the read mapping where 1 is "Lunedi".
                    giorno_settimana = CType(Scegli_settimana.SelectedIndex + 1, String)
                    ind3 = CType(DateAndTime.Month(CType(Data.Text, Date)), Byte)
                    a = DateAndTime.Year(CType(Data.Text, Date))
                    ' Only the offset from 2000 fits in the year byte, so 2024 is sent as 24 and
                    ' any year before 2000 is sent as 0.
                    If (a >= 2000) Then
                        a = a - 2000
                    Else
                        a = 0
                    End If

                    controllo_errore = 0
                    ' The write frame is node, length 12, command &H64, two zero bytes, minutes,
                    ' hours, weekday, day, month, year offset, and then the XOR of bytes 0 to 10
                    ' in byte 11.
                    stringa_da_ricevere(0) = CType(Nodo_selezionato, Byte)
                    stringa_da_ricevere(1) = 12
                    stringa_da_ricevere(2) = &H64
                    stringa_da_ricevere(3) = 0
                    stringa_da_ricevere(4) = 0
                    stringa_da_ricevere(5) = CType(minuti, Byte)
                    stringa_da_ricevere(6) = CType(ore, Byte)
                    stringa_da_ricevere(7) = CType(giorno_settimana, Byte)
                    stringa_da_ricevere(8) = CType(ind2, Byte)
                    stringa_da_ricevere(9) = CType(ind3, Byte)
                    stringa_da_ricevere(10) = CType(a, Byte)
                    For ind1 = 0 To 10
                        controllo_errore = controllo_errore Xor stringa_da_ricevere(ind1)
                    Next
                    stringa_da_ricevere(11) = controllo_errore
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(stringa_da_ricevere, 0, 12)
                    If presenza_rs232(11, 2) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                    ' After a confirmed write, the caption goes back to "Time" and Aggior_Nodi is
                    ' set to "LOAD", replacing the "ORARIO" mark left by the edit handlers.
                    Leggi_orario.Text = "Time"
                    Aggior_Nodi = "LOAD"
                End If

                ' The master write runs the same field checks as the node write, then the same
                ' zero-byte handshake as the master read.
                If App = "MASTER" Then
                    '-----------controllo sul campo ora------------
                    If Val(Mid(Ora_Master.Text, 1, 2)) > 23 Or Val(Mid(Ora_Master.Text, 4, 2)) > 59 Or Len(Ora_Master.Text) < 5 Then
                        MessaggioComunicazione("Immettere un valore valido per il campo orario", True, True)
                        GoTo Uscita
                    End If
                    '------------controllo sul campo data----------
                    If Val(Mid(Data_Master.Text, 1, 2)) > 31 Or Val(Mid(Data_Master.Text, 4, 2)) > 12 Or Val(Mid(Data_Master.Text, 7, 4)) > 2100 Or Len(Data_Master.Text) < 10 Then
                        MessaggioComunicazione("Immettere un valore valido per il data", True, True)
                        GoTo Uscita
                    End If
                    '-----------controllo sul campo giorno------
                    If Scegli_Settimana_Master.SelectedIndex = -1 Then
                        MessaggioComunicazione("Immettere un valore valido per il giorno della settimana", True, True)
                        GoTo Uscita
                    End If
                    If porta_rs232.IsOpen = False Then porta_rs232.Open()
                    porta_rs232.DiscardInBuffer()
                    stringa_da_ricevere(0) = &H0
                    porta_rs232.Write(stringa_da_ricevere, 0, 1)
                    If presenza_rs232(3, 5) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                    If Var_instring(0) <> &HFA Or Var_instring(1) <> &H3 Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If

                    '-----------------invio tipo richiesta------------------------------
                    '------MODIFICA-ORARIO------------------
                    '-----set di info-ora legale-----------
                    '-----dato3  : modo setting-----------
                    '-----dato2  : ora settimana ora min----
                    '-----dato1  : giorno mese anno---------
                    ore = CType(DateAndTime.Hour(CType(Ora_Master.Text, Date)), Byte)
                    minuti = CType(DateAndTime.Minute(CType(Ora_Master.Text, Date)), Byte)
                    ind2 = CType(DateAndTime.Day(CType(Data_Master.Text, Date)), Byte)
                    giorno_settimana = CType(Scegli_Settimana_Master.SelectedIndex + 1, String)
                    ind3 = CType(DateAndTime.Month(CType(Data_Master.Text, Date)), Byte)
                    ' The year is reduced to its offset from 2000 in the same way as for the node,
                    ' so any year before 2000 becomes 0.
                    a = DateAndTime.Year(CType(Data_Master.Text, Date))
                    If (a >= 2000) Then
                        a = a - 2000
                    Else
                        a = 0
                    End If

                    ' The master set frame is 11 bytes long, which is the value &HB in byte 1; it
                    ' uses command &H69 after &HFD and &HFA and carries no XOR byte.
                    stringa_da_ricevere(0) = &HFD
                    stringa_da_ricevere(1) = &HB
                    stringa_da_ricevere(2) = &HFA
                    stringa_da_ricevere(3) = &H69
                    stringa_da_ricevere(4) = 0
                    stringa_da_ricevere(5) = CType(minuti, Byte)
                    stringa_da_ricevere(6) = CType(ore, Byte)
                    stringa_da_ricevere(7) = CType(giorno_settimana, Byte)
                    stringa_da_ricevere(8) = CType(ind2, Byte)
                    stringa_da_ricevere(9) = CType(ind3, Byte)
                    stringa_da_ricevere(10) = CType(a, Byte)
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(stringa_da_ricevere, 0, 11)
                    If presenza_rs232(11, 2) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If
                    '---------inviato orario---------
                    '-----com  :  altro nodo-------------
                    '-----dato :  no_dato----------------
                    stringa_da_ricevere(0) = &HFD
                    ' Once the time has been accepted, a second fixed 4-byte request with command
                    ' &H7D is sent, and its reply is awaited with &HA instead of the 11 used by
                    ' the other requests.
                    stringa_da_ricevere(1) = &H4
                    stringa_da_ricevere(2) = &HFA
                    stringa_da_ricevere(3) = &H7D
                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(stringa_da_ricevere, 0, 4)
                    If presenza_rs232(&HA, 2) = False Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Uscita
                    End If

                    Leggi_orario_master.Text = "Time"
                    Aggior_Nodi = "LOAD"
                End If

        End Select

' Every path ends here: the six handlers are attached again, once each, to balance the
' RemoveHandler calls at the top.
Uscita:
        AddHandler Ora.TextChanged, AddressOf Me.Ora_TextChanged
        AddHandler Data.TextChanged, AddressOf Me.Data_TextChanged
        AddHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged
        AddHandler Ora_Master.TextChanged, AddressOf Me.Ora_master_TextChanged
        AddHandler Data_Master.TextChanged, AddressOf Me.Data_master_TextChanged
        AddHandler Scegli_Settimana_Master.SelectedIndexChanged, AddressOf Me.Scegli_settimana_master_SelectedIndexChanged

        If porta_rs232.IsOpen = True Then porta_rs232.Close()

        Exit Sub
' Errors raised anywhere in the method show their description and then resume at Uscita, so the
' handlers are still restored and the port is still closed.
Errore:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        Resume Uscita
    End Sub

    Private Sub Button_Leggi_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The set-read request name and the currently selected node are passed to
        ' Verifica_Connessione.
        Verifica_Connessione("Nodo", "N/Nodo-Leggi-Set", Nodo_selezionato)

    End Sub

    Private Sub Button_Scrivi_set_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Set", Nodo_selezionato)

    End Sub

    Private Sub Leggi_orario_master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leggi_orario_master.Click

        ' The caption acts as the mode: "Modifica" means the master fields were edited and must be
        ' written, and any other caption means the clock is read; the master is addressed as node
        ' 0.
        If Leggi_orario_master.Text = "Modifica" Then
            Verifica_Connessione("Master", "Master-Scrivi-Orario", 0)
        Else
            Verifica_Connessione("Master", "Master-Leggi-Orario", 0)
        End If

    End Sub

    Private Sub Ora_master_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ora_Master.TextChanged

        ' Changes made before the control's window exists are ignored, so filling the field while
        ' the form is being built does not mark it as edited.
        If Me.Ora_Master.IsHandleCreated Then
            Leggi_orario_master.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Data_master_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data_Master.TextChanged

        If Me.Data_Master.IsHandleCreated Then
            Leggi_orario_master.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Scegli_settimana_master_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scegli_Settimana_Master.SelectedIndexChanged

        If Me.Scegli_Settimana_Master.IsHandleCreated Then
            ' The weekday label mirrors the chosen list item, and the choice marks the master
            ' clock as edited.
            Settimana_master.Text = CType(Scegli_Settimana_Master.SelectedItem, String)
            Leggi_orario_master.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Leggi_orario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leggi_orario.Click

        ' The node's clock button works the same way: it writes when edits are pending and reads
        ' otherwise, for Nodo_selezionato.
        If Leggi_orario.Text = "Modifica" Then
            Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Orario", Nodo_selezionato)
        Else
            Verifica_Connessione("Nodo", "N/Nodo-Leggi-Orario", Nodo_selezionato)
        End If

    End Sub

    Private Sub Ora_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ora.TextChanged

        ' The IsHandleCreated guard here and in the other node edit handlers ignores changes made
        ' before the control is shown.
        If Me.Ora.IsHandleCreated Then
            Leggi_orario.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Data_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Data.TextChanged

        If Me.Data.IsHandleCreated Then
            Leggi_orario.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Scegli_settimana_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scegli_settimana.SelectedIndexChanged

        If Me.Scegli_settimana.IsHandleCreated Then
            ' Selecting a weekday copies the item's text into the Settimana label and marks the
            ' node clock for writing.
            Settimana.Text = CType(Scegli_settimana.SelectedItem, String)
            Leggi_orario.Text = "Modifica"
            Aggior_Nodi = "ORARIO"
        End If

    End Sub

    Private Sub Button_ora_day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ora_day.Click

        AggiornaOrarioDAY("NODO")

    End Sub

    Private Sub Button_ora_day_master_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ora_day_master.Click

        AggiornaOrarioDAY("MASTER")

    End Sub

    ''' <summary>
    ''' Loads the PC's current time, date and weekday into the node or master fields, ready to be
    ''' written on the next click.
    ''' </summary>
    Private Sub AggiornaOrarioDAY(ByVal App As String)

        On Error GoTo Errore
        Dim giorno As String

        giorno = ""
        ' The Italian weekday name is chosen for the label from the PC's current date.
        Select Case Date.Today.DayOfWeek
            Case DayOfWeek.Monday : giorno = "Lunedi"
            Case DayOfWeek.Tuesday : giorno = "Martedi"
            Case DayOfWeek.Wednesday : giorno = "Mercoledi"
            Case DayOfWeek.Thursday : giorno = "Giovedi"
            Case DayOfWeek.Friday : giorno = "Venerdi"
            Case DayOfWeek.Saturday : giorno = "Sabato"
            Case DayOfWeek.Sunday : giorno = "Domenica"
        End Select
        If App = "NODO" Then

            RemoveHandler Ora.TextChanged, AddressOf Me.Ora_TextChanged
            RemoveHandler Data.TextChanged, AddressOf Me.Data_TextChanged
            RemoveHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged

            Ora.Text = TimeOfDay
            Data.Text = Date.Today
            ' DayOfWeek counts Sunday as 0, so adding 6 and taking Mod 7 gives Monday index 0 and
            ' Sunday index 6, which Orario then sends as 1 and 7.
            Scegli_settimana.SelectedIndex = (CType(Date.Today.DayOfWeek, Integer) + 6) Mod 7
            Settimana.Text = giorno
            ' With the handlers detached, the "Modifica" caption and the "ORARIO" mark are set
            ' here once, directly.
            Leggi_orario.Text = "Modifica"
            Aggior_Nodi = "ORARIO"


            AddHandler Ora.TextChanged, AddressOf Me.Ora_TextChanged
            AddHandler Data.TextChanged, AddressOf Me.Data_TextChanged
            AddHandler Scegli_settimana.SelectedIndexChanged, AddressOf Me.Scegli_settimana_SelectedIndexChanged
        End If

        If App = "MASTER" Then

            RemoveHandler Ora_Master.TextChanged, AddressOf Me.Ora_master_TextChanged
            RemoveHandler Data_Master.TextChanged, AddressOf Me.Data_master_TextChanged
            RemoveHandler Scegli_Settimana_Master.SelectedIndexChanged, AddressOf Me.Scegli_settimana_master_SelectedIndexChanged

            Ora_Master.Text = TimeOfDay
            Data_Master.Text = Date.Today
            ' The same Monday-first mapping is used for the master list, so Sunday (0) becomes (0
            ' + 6) Mod 7 = 6.
            Scegli_Settimana_Master.SelectedIndex = (CType(Date.Today.DayOfWeek, Integer) + 6) Mod 7
            Settimana_master.Text = giorno
            Leggi_orario_master.Text = "Modifica"
            Aggior_Nodi = "ORARIO"

            AddHandler Ora_Master.TextChanged, AddressOf Me.Ora_master_TextChanged
            AddHandler Data_Master.TextChanged, AddressOf Me.Data_master_TextChanged
            AddHandler Scegli_Settimana_Master.SelectedIndexChanged, AddressOf Me.Scegli_settimana_master_SelectedIndexChanged

        End If

Uscita:

        Exit Sub
' Errors show their description and leave through Uscita.
Errore:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        Resume Uscita

    End Sub

    ''' <summary>
    ''' Writes the hour of ora_giorno at posizione and its minute at posizione + 1, so "23:59" puts
    ''' 23 and 59 into two adjacent bytes.
    ''' </summary>
    Private Sub Inserisci_giorno_profilo(ByRef stringa_da_inviare() As Byte, ByVal posizione As Integer, ByVal ora_giorno As Date)

        On Error GoTo Errore
        stringa_da_inviare(posizione) = CType(ora_giorno.Hour, Byte)
        stringa_da_inviare(posizione + 1) = CType(ora_giorno.Minute, Byte)

Uscita:

        Exit Sub
Errore:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        Resume Uscita

    End Sub

    ''' <summary>
    ''' Richiesta "Abilita" first sends a full-week time table and then an enabling profile record;
    ''' any other value sends only a record that clears the profile.
    ''' </summary>
    Private Sub Scrivi_profilo_nodi(ByVal Richiesta As String)

        On Error GoTo Errore
        Dim stringa_da_ricevere(100) As Byte
        Dim vecchia_password As Long
        Dim num_prof_binario As Integer
        Dim ind1 As Integer
        Dim HI, LO As Byte
        Dim password_controllo_HI, password_controllo_medio, password_controllo_LO As Byte
        Dim controllo_errore As Byte
        Dim busy_free As Byte
        Dim stagione_attivazione, inizio1_as_HI, inizio1_as_LO, fine1_as_HI As Byte

        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        ' The node must answer and echo its own number with 4 in byte 1, as in Orario, before
        ' anything is written.
        If presenza_rs232_nodo(Nodo_selezionato) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo Uscita
        End If
        If Var_instring(0) <> CType(Nodo_selezionato, Double) Or Var_instring(1) <> 4 Then
            MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
            GoTo Uscita
        End If
        ' Bytes 6 to 71 start as &HFF, so every byte not set below is sent as &HFF.
        For ind1 = 6 To 71
            stringa_da_ricevere(ind1) = &HFF
        Next

        '------TRASMERE COMANDO SCRITTURA PARAMETRI DI SET 10 30-39 (7A00-7A27)-----------

        num_prof_binario = &H7A00
        ' &H7A00 splits into HI = &H7A and LO = &H00, which are sent as the address of the table.
        HI = CType(num_prof_binario \ 256, Byte)
        LO = CType(num_prof_binario Mod 256, Byte)

        If Richiesta = "Abilita" Then
            ' Each day takes an 8-byte block starting at 6, 14, ... 54, with the start time in the
            ' block's first two bytes and the end time in its last two; for example bytes 6-7 hold
            ' 0,0 and 12-13 hold 23,59, and the block at 62 to 69 stays at &HFF.
            Inserisci_giorno_profilo(stringa_da_ricevere, 6, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 12, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 14, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 20, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 22, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 28, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 30, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 36, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 38, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 44, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 46, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 52, CType("23:59", Date))

            Inserisci_giorno_profilo(stringa_da_ricevere, 54, CType("00:00", Date))
            Inserisci_giorno_profilo(stringa_da_ricevere, 60, CType("23:59", Date))

            stringa_da_ricevere(0) = CType(Nodo_selezionato, Byte)
            ' Byte 1 is the frame length, &H47 = 71, and byte 3 is the number of data bytes, &H40
            ' = 64, which covers bytes 6 to 69.
            stringa_da_ricevere(1) = &H47
            stringa_da_ricevere(2) = &H82
            stringa_da_ricevere(3) = &H40
            stringa_da_ricevere(4) = HI
            stringa_da_ricevere(5) = LO
            controllo_errore = 0
            ' The XOR of bytes 0 to 69 goes into byte 70, and the frame is sent as 71 bytes in
            ' all.
            For ind1 = 0 To 69
                controllo_errore = controllo_errore Xor stringa_da_ricevere(ind1)
            Next
            stringa_da_ricevere(70) = controllo_errore
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(stringa_da_ricevere, 0, 71)
            If presenza_rs232(3, 2) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                GoTo Uscita
            End If
        End If

        '------TRASMERE COMANDO SCRITTURA PARAMETRI DI SET 11 40-47-----------
        '-----------------memorizzato dato del tipo profilo------------------------

        num_prof_binario = CInt(Val(TextBox_n_profilo.Text))
        ' Each profile takes 8 bytes from 32768 on, so profile 5 gives 32808 = &H8028, with HI =
        ' &H80 and LO = &H28; a number of 4096 or more pushes HI past 255, so the Byte conversion
        ' raises an error and control goes to Errore.
        num_prof_binario = 32768 + (num_prof_binario * 8)
        HI = CType(num_prof_binario \ 256, Byte)
        LO = CType(num_prof_binario Mod 256, Byte)

        If Richiesta = "Abilita" Then
            busy_free = 0
            ' An empty password, or one above 999999, clears the box and uses the default bytes
            ' &H3F, &HFF, &HFF.
            If Len(TextBox_password.Text) = 0 Or Val(TextBox_password.Text) > 999999 Then
                TextBox_password.Text = ""
                password_controllo_HI = 255 And &H3F
                password_controllo_medio = &HFF
                password_controllo_LO = &HFF
            Else
                vecchia_password = CType(Val(TextBox_password.Text), Long)
                ' The password is split into three bytes, so 123456 gives 1, 226 and 64; 999999
                ' gives at most 15 in the top byte, so OR-ing &H30 leaves bits 6 and 7 free for
                ' the two check boxes.
                password_controllo_HI = CType(vecchia_password \ 65536, Byte)
                vecchia_password = vecchia_password Mod 65536
                password_controllo_medio = CType(vecchia_password \ 256, Byte)
                password_controllo_LO = CType(vecchia_password Mod 256, Byte)
                password_controllo_HI = password_controllo_HI Or &H30
            End If

            ' The Accessi box sets bit 7 of the top password byte and the Lavoro box sets bit 6,
            ' in either password case.
            If CheckBox_Accessi.Checked = True Then
                password_controllo_HI = password_controllo_HI Or &H80
            End If
            If CheckBox_Lavoro.Checked = True Then
                password_controllo_HI = password_controllo_HI Or &H40
            End If

            ' The enabling record uses the fixed values &H1F, &HC, &H63 and &HFF in data bytes 10
            ' to 13.
            stagione_attivazione = &H1F
            inizio1_as_HI = &HC
            inizio1_as_LO = &H63
            fine1_as_HI = &HFF
        Else
            ' Disabling sets busy_free to &HFF, uses the default password bytes, ignores the check
            ' boxes and zeroes the last four data bytes.
            busy_free = &HFF
            password_controllo_HI = 255 And &H3F
            password_controllo_medio = &HFF
            password_controllo_LO = &HFF
            stagione_attivazione = 0
            inizio1_as_HI = 0
            inizio1_as_LO = 0
            fine1_as_HI = 0
        End If


        stringa_da_ricevere(0) = CType(Nodo_selezionato, Byte)
        ' The frame has length &HF = 15 and 8 data bytes (&H8), and the XOR of bytes 0 to 13 goes
        ' into byte 14.
        stringa_da_ricevere(1) = &HF
        stringa_da_ricevere(2) = &H82
        stringa_da_ricevere(3) = &H8
        stringa_da_ricevere(4) = HI
        stringa_da_ricevere(5) = LO
        stringa_da_ricevere(6) = busy_free
        stringa_da_ricevere(7) = password_controllo_HI
        stringa_da_ricevere(8) = password_controllo_medio
        stringa_da_ricevere(9) = password_controllo_LO
        stringa_da_ricevere(10) = stagione_attivazione
        stringa_da_ricevere(11) = inizio1_as_HI
        stringa_da_ricevere(12) = inizio1_as_LO
        stringa_da_ricevere(13) = fine1_as_HI
        controllo_errore = 0
        For ind1 = 0 To 13
            controllo_errore = controllo_errore Xor stringa_da_ricevere(ind1)
        Next
        stringa_da_ricevere(14) = controllo_errore
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(stringa_da_ricevere, 0, 15)
        If presenza_rs232(3, 2) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
            GoTo Uscita
        End If

        '-------------tutto ok-----------------------

        MessaggioComunicazione("Profilo Abilitato OK !", False, True)

        ' The text boxes are cleared only after a confirmed write, so after a failure the values
        ' stay in place for another try.
        modifica_nodi_set = False
        TextBox_password.Text = ""
        TextBox_n_profilo.Text = ""

Uscita:

        ' The port is closed on every exit, including the error path.
        If porta_rs232.IsOpen = True Then porta_rs232.Close()

        Exit Sub
Errore:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly)
        Resume Uscita

    End Sub


End Class
