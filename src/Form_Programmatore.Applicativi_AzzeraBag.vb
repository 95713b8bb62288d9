' Drives a serial card programmer from this form: it reads a service card into one of eleven
' application slots, resets the five association slots of a user tag, ends a read session, and
' checks the form's edit fields. Every hardware exchange follows the same order. It opens
' porta_rs232 if the port is closed and shows Stop_prog, then discards pending input. It writes a
' frame whose first byte is its length and second byte its command code, then waits with
' presenza_rs232 and reads the reply from Var_instring. Each exchanging routine finishes through
' stop_lettura, which closes the port, and puts the OFF picture back. Slot state is kept both as
' text in the App_* boxes and in the ApplicazioneB_1..5 and ApplicazioneT_1..6 variables.
Imports WelneRen.Modulo
Imports System.IO

Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' App selects the slot to fill. Values 1-5 are the badge slots (App_1c..App_5c,
    ''' ApplicazioneB_1..5) and 6-11 are the remote slots (App_1t..App_6t, ApplicazioneT_1..6).
    ''' Button_el_card1..11 use the same numbering. Any other value still performs the card exchange
    ''' but updates no slot.
    ''' </summary>
    Private Sub Applicativi_Programma(ByVal App As Integer)
        ' Any runtime error jumps to Gestione_Errore, which shows the message and resumes at
        ' Err_Routine. The port is therefore stopped and the picture reset on both the error path
        ' and the normal path, which simply falls through into Err_Routine.
        On Error GoTo Gestione_Errore
        Dim Stringa_out(100) As Byte              'stringa dati RS232 out
        Dim k4 As Integer
        Dim cod_imp As Integer
        Dim Descrizione_impianto As String
        ' The binding source is local and is used only so that Find can search the Codice column
        ' of the freshly loaded table.
        Dim ImpiantoBindingSource As New BindingSource
        ' GetData reloads the whole Impianti table on every call, so a plant added elsewhere is
        ' visible at the next card read.
        Dim ImpiantiDataTable As DataTable = ImpiantiTableAdapter.GetData

        ImpiantoBindingSource.DataSource = ImpiantiDataTable


        ' Slots 1-5 light the badge picture, and every other App value lights the remote picture,
        ' including 0 and out-of-range values. The images are loaded from Resources under the
        ' current working directory, so a missing file or a different working directory makes
        ' FromFile fail into Gestione_Errore.
        If App > 0 And App < 6 Then
            Picture_Badge.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Cardservice.jpg")
        Else
            Picture_Tele.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Cardservice.jpg")
        End If
        Descrizione_impianto = ""
        ' The prompt is shown before the port is opened so the operator can place the card while
        ' the request is sent.
        MessaggioComunicazione("Avvicinare la CardService al programmatore!", False, True)

        If Not porta_rs232.IsOpen Then
            porta_rs232.Open()
        End If
        Stop_prog.Visible = True
        ' Two-byte frame: length 2 followed by command 210. AzzeraBag_conPASS sends the same
        ' request before it inspects a tag.
        Stringa_out(0) = 2                      'lunghezza stringa
        Stringa_out(1) = 210                    'codice stringa
        ' Stale bytes are dropped before writing so the reply collected by presenza_rs232 answers
        ' this request and not an earlier one.
        porta_rs232.DiscardInBuffer()           'pulisci buffer in
        porta_rs232.Write(Stringa_out, 0, 2)    'scrivi stringh out com1

        ' This branch runs only when presenza_rs232 reports a reply. With no card presented the
        ' routine falls straight through to the cleanup and leaves every slot untouched.
        If presenza_rs232(25, 15) Then

            ' A card counts as a service card only when reply bytes 21 and 22 are both 5.
            ' AzzeraBag_conPASS applies the same test the other way round to refuse service cards.
            If Var_instring(21) <> 5 Or Var_instring(22) <> 5 Then 'non è una cards service
                MessaggioComunicazione("CardService non riconosciuta !", False, True)
            Else
                ' The plant code is big-endian, with byte 23 high and byte 24 low. For example,
                ' bytes 1 and 44 give 1*256+44 = 300.
                cod_imp = Var_instring(23) * 256 + Var_instring(24)

                ' Find returns a position in the binding source's view. No Sort or Filter is set
                ' on ImpiantoBindingSource, so that position is also the row index used on
                ' ImpiantiDataTable.Rows below; adding sorting or filtering would break this
                ' equivalence.
                If ImpiantoBindingSource.Find("Codice", cod_imp) > -1 Then
                    Dim posizione = ImpiantoBindingSource.Find("Codice", cod_imp)
                    Descrizione_impianto = ImpiantiDataTable.Rows(posizione).Item("Impianto").ToString

                    TextBox_ID_Impianto.Text = CStr(ImpiantiDataTable.Rows(posizione).Item("ID_Impianti"))

                    ' Each optional column is copied only when it is not DBNull, so a null leaves
                    ' that text box showing its previous content rather than blanking it.
                    If IsDBNull(ImpiantiDataTable.Rows(posizione).Item("Impianto")) = False Then
                        Testo_Impianto.Text = ImpiantiDataTable.Rows(posizione).Item("Impianto").ToString
                    End If

                    If IsDBNull(ImpiantiDataTable.Rows(posizione).Item("Localita")) = False Then
                        Testo_Localita.Text = ImpiantiDataTable.Rows(posizione).Item("Localita").ToString
                    End If

                    If IsDBNull(ImpiantiDataTable.Rows(posizione).Item("Codice")) = False Then
                        Testo_Codice.Text = ImpiantiDataTable.Rows(posizione).Item("Codice").ToString
                    End If

                    If IsDBNull(ImpiantiDataTable.Rows(posizione).Item("Installatore")) = False Then
                        Testo_Installatore.Text = ImpiantiDataTable.Rows(posizione).Item("Installatore").ToString
                    End If

                Else
                    ' An unknown code still fills the slot: the numeric code is stored and only
                    ' the description reads No Archivio.
                    Descrizione_impianto = "No Archivio"
                End If


                ' Each case writes the description, the code text and the ApplicazioneB or
                ' ApplicazioneT variable. Button_el_card1..11 undo exactly these three assignments
                ' for the same App number, so the two lists must be kept in step.
                Select Case App
                    Case 1
                        App_1c.Text = Descrizione_impianto
                        App_code1c.Text = cod_imp
                        ApplicazioneB_1 = cod_imp
                    Case 2
                        App_2c.Text = Descrizione_impianto
                        App_code2c.Text = cod_imp
                        ApplicazioneB_2 = cod_imp
                    Case 3
                        App_3c.Text = Descrizione_impianto
                        App_code3c.Text = cod_imp
                        ApplicazioneB_3 = cod_imp
                    Case 4
                        App_4c.Text = Descrizione_impianto
                        App_code4c.Text = cod_imp
                        ApplicazioneB_4 = cod_imp
                    Case 5
                        App_5c.Text = Descrizione_impianto
                        App_code5c.Text = cod_imp
                        ApplicazioneB_5 = cod_imp
                    Case 6
                        App_1t.Text = Descrizione_impianto
                        App_code1t.Text = cod_imp
                        ApplicazioneT_1 = cod_imp
                    Case 7
                        App_2t.Text = Descrizione_impianto
                        App_code2t.Text = cod_imp
                        ApplicazioneT_2 = cod_imp
                    Case 8
                        App_3t.Text = Descrizione_impianto
                        App_code3t.Text = cod_imp
                        ApplicazioneT_3 = cod_imp
                    Case 9
                        App_4t.Text = Descrizione_impianto
                        App_code4t.Text = cod_imp
                        ApplicazioneT_4 = cod_imp
                    Case 10
                        App_5t.Text = Descrizione_impianto
                        App_code5t.Text = cod_imp
                        ApplicazioneT_5 = cod_imp
                    Case 11
                        App_6t.Text = Descrizione_impianto
                        App_code6t.Text = cod_imp
                        ApplicazioneT_6 = cod_imp
                End Select
            End If
        End If

Err_Routine:
        ' Passing Programmatore rather than Programmatore_stop makes stop_lettura hide Stop_prog
        ' instead of clearing the form fields, so the slot just filled stays visible.
        If porta_rs232.IsOpen Then
            Call stop_lettura("Programmatore")
        End If

        ' The same App range test as at the start decides which OFF image replaces the Cardservice
        ' picture.
        If App > 0 And App < 6 Then
            Picture_Badge.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/BadgeOFF.png")
        Else
            Picture_Tele.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/TELECOFF.png")
        End If

        Exit Sub
Gestione_Errore:
        MsgBox(Err.Description)
        Resume Err_Routine
    End Sub

    ''' <summary>
    ''' Ends a programmer session. It resets the UI, sends the stop command if the port is open,
    ''' waits briefly for an answer and closes the port. Procedura Programmatore_stop clears all
    ''' fields through Programmatore_campi; any other value only hides Stop_prog.
    ''' </summary>
    Sub stop_lettura(ByVal Procedura As String)
        On Error GoTo Gestione_Errore
        Dim Stringa_out(10) As Byte         'stringa dati RS232 out
        Dim Var_inloop_k As Integer

        If Procedura = "Programmatore_stop" Then
            Call Programmatore_campi("Pulisci")
        Else
            Stop_prog.Visible = False
        End If

        ' Leaving here skips Err_Routine, which only closes the port and has nothing to do when
        ' the port is already closed.
        If Not porta_rs232.IsOpen Then               'se la porta non e' aperta esci
            Exit Sub
        End If

        ' Stop frame: length 2 followed by command 200.
        Stringa_out(0) = 2                      'lunghezza stringa
        Stringa_out(1) = 200                    'codice stringa
        porta_rs232.DiscardInBuffer()           'pulisci buffer in
        porta_rs232.Write(Stringa_out, 0, 2)    'scrivi stringh out com1

        ' Whether or not a reply arrives within presenza_rs232(2, 2), execution continues into
        ' Err_Routine, so the port is closed in either case.
        If presenza_rs232(2, 2) Then
            If Var_instring(0) = 2 And Var_instring(1) = 160 Then
            End If
        End If
Err_Routine:

        ' This close runs on success, on timeout and after an error. Every caller therefore leaves
        ' the port closed, and the next exchange depends on the IsOpen check that reopens it.
        If porta_rs232.IsOpen = True Then
            porta_rs232.Close()
        End If
        Exit Sub
Gestione_Errore:

        MsgBox(Err.Description)
        Resume Err_Routine
    End Sub

    ''' <summary>
    ''' The read handlers first hide the edit panel and its reset button, so a new read does not
    ''' show edit controls belonging to the previously read item.
    ''' </summary>
    Private Sub Programma_Tel_Leggi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Programma_Tel_Leggi.Click
        Panel_scrivitel.Visible = False
        ButtonAzzeraTel.Visible = False

        ' Index 0 is passed for a plain read or write. The Button_Azzera_* handlers reuse the same
        ' operation names with a slot index instead.
        Call Verifica_Connessione("Programmatore", "Telecomando-Leggi", 0)
    End Sub

    ''' <summary>
    ''' The write handlers leave the edit panel as it is, unlike the read handlers.
    ''' </summary>
    Private Sub Programma_Tel_Scrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Programma_Tel_Scrivi.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 0)
    End Sub

    ''' <summary>
    ''' Profiles for remotes use their own operation name, TeleProfili-Scrivi, with index 0.
    ''' </summary>
    Private Sub Button_scrivi_tel_profili_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_scrivi_tel_profili.Click
        Call Verifica_Connessione("Programmatore", "TeleProfili-Scrivi", 0)
    End Sub

    Private Sub Programma_badge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Programma_badge_leggi.Click
        Panel_scrivi.Visible = False
        ButtonAzzeraBadge.Visible = False

        Call Verifica_Connessione("Programmatore", "Badge-Leggi", 0)
    End Sub

    ''' <summary>
    ''' Uses the same Badge-Scrivi operation as the five badge slot buttons below, with index 0
    ''' instead of a slot number.
    ''' </summary>
    Private Sub Programma_badge_scrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Programma_badge_scrivi.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 0)
    End Sub

    ''' <summary>
    ''' Badge slot buttons pass slot numbers 1-5 with the Badge-Scrivi operation.
    ''' </summary>
    Private Sub Button_Azzera_card_nel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_card_nel1.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 1)
    End Sub

    Private Sub Button_Azzera_card_nel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_card_nel2.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 2)
    End Sub

    Private Sub Button_Azzera_card_nel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_card_nel3.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 3)
    End Sub

    Private Sub Button_Azzera_card_nel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_card_nel4.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 4)
    End Sub

    Private Sub Button_Azzera_card_nel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_card_nel5.Click
        Call Verifica_Connessione("Programmatore", "Badge-Scrivi", 5)
    End Sub

    ''' <summary>
    ''' Remote slot buttons pass slot numbers 1-6 with the TeleService-Scrivi operation, one more
    ''' slot than the badge side.
    ''' </summary>
    Private Sub Button_Azzera_cardtel_nel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel1.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 1)
    End Sub

    Private Sub Button_Azzera_cardtel_nel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel2.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 2)
    End Sub

    Private Sub Button_Azzera_cardtel_nel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel3.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 3)
    End Sub

    Private Sub Button_Azzera_cardtel_nel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel4.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 4)
    End Sub

    Private Sub Button_Azzera_cardtel_nel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel5.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 5)
    End Sub

    Private Sub Button_Azzera_cardtel_nel6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Azzera_cardtel_nel6.Click
        Call Verifica_Connessione("Programmatore", "TeleService-Scrivi", 6)
    End Sub

    ''' <summary>
    ''' Empties badge slot 1 as filled by Applicativi_Programma(1): both text boxes are cleared and
    ''' ApplicazioneB_1 returns to 0.
    ''' </summary>
    Private Sub Button_el_card1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card1.Click
        App_1c.Text = ""
        App_code1c.Text = ""
        ApplicazioneB_1 = 0
    End Sub

    Private Sub Button_el_card2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card2.Click
        App_2c.Text = ""
        App_code2c.Text = ""
        ApplicazioneB_2 = 0
    End Sub

    Private Sub Button_el_card3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card3.Click
        App_3c.Text = ""
        App_code3c.Text = ""
        ApplicazioneB_3 = 0
    End Sub

    Private Sub Button_el_card4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card4.Click
        App_4c.Text = ""
        App_code4c.Text = ""
        ApplicazioneB_4 = 0
    End Sub

    Private Sub Button_el_card5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card5.Click
        App_5c.Text = ""
        App_code5c.Text = ""
        ApplicazioneB_5 = 0
    End Sub

    ''' <summary>
    ''' Buttons 6 to 11 map to remote slots 1 to 6, matching App values 6-11 in
    ''' Applicativi_Programma.
    ''' </summary>
    Private Sub Button_el_card6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card6.Click
        App_1t.Text = ""
        App_code1t.Text = ""
        ApplicazioneT_1 = 0
    End Sub

    Private Sub Button_el_card7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card7.Click
        App_2t.Text = ""
        App_code2t.Text = ""
        ApplicazioneT_2 = 0
    End Sub

    Private Sub Button_el_card8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card8.Click
        App_3t.Text = ""
        App_code3t.Text = ""
        ApplicazioneT_3 = 0
    End Sub

    Private Sub Button_el_card9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card9.Click
        App_4t.Text = ""
        App_code4t.Text = ""
        ApplicazioneT_4 = 0
    End Sub

    Private Sub Button_el_card10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card10.Click
        App_5t.Text = ""
        App_code5t.Text = ""
        ApplicazioneT_5 = 0
    End Sub

    Private Sub Button_el_card11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_el_card11.Click
        App_6t.Text = ""
        App_code6t.Text = ""
        ApplicazioneT_6 = 0
    End Sub

    ''' <summary>
    ''' Filters keystrokes. Digits (codes 48-57), code 24 and Backspace pass unchanged. Any other
    ''' key is replaced with Keys.None, which is code 0, before being written back to e.KeyChar, and
    ''' a warning is shown. For example, typing A (65) becomes character 0, while 7 (55) is kept.
    ''' </summary>
    Private Sub Numero_chiave_modifica_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Numero_chiave_modifica.KeyPress
        On Error GoTo Gestione_Errore
        Dim Acar As Short = Asc(e.KeyChar)

        ' Asc gives the character code as a Short, so the comparisons work on numeric codes rather
        ' than characters.
        If (Acar < 48 Or Acar > 57) Then      'accetta solo numeri
            If Acar <> 24 And Acar <> CInt(Keys.Back) Then
                Acar = CInt(Keys.None)
                Call MessaggioComunicazione("Inserire solo carattari numerici!", True, True)

            End If
        End If
        ' The value is written back on every key, but it differs from the typed key only when the
        ' filter above replaced it.
        e.KeyChar = Chr(Acar)

Err_Routine:

        Exit Sub
Gestione_Errore:

        MsgBox(Err.Description)
        Resume Err_Routine
    End Sub

    ''' <summary>
    ''' Same filter as Numero_chiave_modifica_KeyPress, applied to NumeroTEL_modifica.
    ''' </summary>
    Private Sub NumeroTEL_modifica_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroTEL_modifica.KeyPress
        On Error GoTo Gestione_Errore
        Dim Acar As Short = Asc(e.KeyChar)

        If (Acar < 48 Or Acar > 57) Then      'accetta solo numeri
            If Acar <> 24 And Acar <> CInt(Keys.Back) Then
                Acar = CInt(Keys.None)
                Call MessaggioComunicazione("Inserire solo carattari numerici!", True, True)

            End If
        End If
        e.KeyChar = Chr(Acar)

Err_Routine:

        Exit Sub
Gestione_Errore:

        MsgBox(Err.Description)
        Resume Err_Routine
    End Sub

    ''' <summary>
    ''' Writes the chosen day as a two-digit day, a two-digit month and a four-digit year separated
    ''' by slashes, then hides the calendar and shows the text box it edits.
    ''' </summary>
    Private Sub Calendario_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles Calendario.DateSelected
        Textdata_modifica.Text = Format(Calendario.SelectionRange.Start.Date, "dd/MM/yyyy")
        Calendario.Visible = False
        Textdata_modifica.Visible = True
    End Sub

    Private Sub Button_modifica_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_modifica_tag.Click

        ' The text ----- marks that no badge has been read, so editing is refused.
        If Badge_serial.Text = "-----" Then
            Call MessaggioComunicazione("Nessun Dato letto !!! ", True, True)
        Else
            ' The panel is given a fixed size and position each time before it is shown.
            Panel_scrivi.Width = 185
            Panel_scrivi.Height = 165

            Panel_scrivi.Location = New System.Drawing.Point(417, 25)
            Panel_scrivi.Visible = True
            ButtonAzzeraBadge.Visible = True
            ' Hiding the calendar here ensures the panel never opens with a calendar still visible
            ' from an earlier edit.
            Calendario.Visible = False   'azzera comunque il calendario 
        End If
    End Sub

    Private Sub Button_mod_tel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_mod_tel.Click

        ' A remote counts as unread when its serial shows either ----- or *****.
        If Tele_serial.Text = "-----" Or Tele_serial.Text = "*****" Then
            Call MessaggioComunicazione("Nessun Dato letto !!! ", True, True)
        Else
            Panel_scrivitel.Width = 161
            Panel_scrivitel.Height = 172

            Panel_scrivitel.Location = New System.Drawing.Point(463, 63)
            Panel_scrivitel.Visible = True
            ButtonAzzeraTel.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Val reads only the leading number, so non-numeric text counts as 0 and passes. A value above
    ''' 1999, for example 2000 reached by typing a fourth digit, resets the field to 0 with a
    ''' warning. Setting Text raises TextChanged again, but 0 is in range, so the check stops there.
    ''' </summary>
    Private Sub Numero_chiave_modifica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Numero_chiave_modifica.TextChanged
        If Val(Numero_chiave_modifica.Text) < 0 Or Val(Numero_chiave_modifica.Text) > 1999 Then
            Call MessaggioComunicazione("Attenzione inserisci un valore tra 0 o 1999 nel campo !", False, True)
            Numero_chiave_modifica.Text = "0"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same 0-1999 range rule as Numero_chiave_modifica_TextChanged, for the remote number field.
    ''' </summary>
    Private Sub NumeroTEL_modifica_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumeroTEL_modifica.TextChanged
        If Val(NumeroTEL_modifica.Text) < 0 Or Val(NumeroTEL_modifica.Text) > 1999 Then
            Call MessaggioComunicazione("Attenzione inserisci un valore tra 0 o 1999 nel campo !", False, True)
            NumeroTEL_modifica.Text = "0"
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Restores the defaults: key number 0 and Illimitata. Illimitata is the same text
    ''' AzzeraBag_conPASS shows when a tag's three date bytes are all zero.
    ''' </summary>
    Private Sub Button_azzera_data_prof_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_azzera_data_prof.Click
        Numero_chiave_modifica.Text = "0"
        Textdata_modifica.Text = "Illimitata"
    End Sub

    ''' <summary>
    ''' Each bit is both moved to the mirror position and complemented. For k5 = 0..7 the lowest bit
    ''' of var_byte is tested, and when it is 0, bit 7 - k5 of the result is set. For 1 (00000001),
    ''' bit 0 is 1, so bit 7 stays clear and bits 6..0 are set, giving 127. For 0 every bit is set,
    ''' giving 255.
    ''' </summary>
    Function Inverte_byte(ByVal var_byte As Byte) As Byte           'serve ad invertire l'ordine dei bit da inviare al badge tel ( leggere sempre l'ultimo byte )

        Dim var_dec As Byte = Nothing
        Dim k5 As Integer = Nothing

        For k5 = 0 To 7
            If (var_byte Mod 2) = 0 Then var_dec += 2 ^ (7 - k5)
            ' Taking Int of the halved value drops the bit just tested, moving the next bit into
            ' position 0 for the following pass.
            var_byte = Int(var_byte / 2)
        Next

        Return var_dec
    End Function

    ''' <summary>
    ''' The calendar is only shown here; Calendario_DateSelected hides it again once a day is
    ''' picked.
    ''' </summary>
    Private Sub Button_calendario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_calendario.Click
        Calendario.Visible = True
    End Sub

    ''' <summary>
    ''' Only reveals the password label and text box; this handler reads nothing from them.
    ''' </summary>
    Private Sub ButtonAzzeraBadge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAzzeraBadge.Click
        Label_pwb.Visible = True
        TextBox_pwb.Visible = True
    End Sub

    ''' <summary>
    ''' Remote counterpart of ButtonAzzeraBadge_Click, revealing the remote password controls.
    ''' </summary>
    Private Sub ButtonAzzeraTel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAzzeraTel.Click
        Label_pwt.Visible = True
        TextBox_pwt.Visible = True
    End Sub

    ''' <summary>
    ''' Reads a user tag, then writes each of its five association slots with the programmer code
    ''' taken from Codice_Tag and zeros for the four data bytes. It finally fills the form from the
    ''' last reply. Service cards, and tags whose plant code is 0 or 65535, are refused before
    ''' anything is written.
    ''' </summary>
    Private Sub AzzeraBag_conPASS()
        On Error GoTo Gestione_Errore
        Dim byte_periodo(5) As Integer              'vettore bit per periodi
        Dim Var_A(4) As Byte                        'contatore totale card del programmatore in modalità dati codice
        Dim Var_B(4) As Byte                        'contatore minuti orario inizio
        Dim Var_C(4) As Byte                        'contatore secondi orario inizio
        Dim Var_D(4) As Byte                        'contatore minuti orario fine
        Dim codice1 As Byte
        Dim codice2 As Byte
        Dim codice3 As Byte
        Dim codice4 As Byte
        Dim Stringa_out(200) As Byte                'stringa dati RS232 out
        Dim ValoreCodice As Integer                 'codice impianto
        Dim Stringa2 As String                      'data di ritiro della chiave giorno mese
        Dim Stringa3 As String                      'data di ritiro della chiave anno
        Dim impiantiDataTable As DataTable          'per leggere dati impianti
        Dim Prog_ok As Boolean = False              'false = errore vero= ok
        Dim Prog_ok1 As Boolean = False             'false = errore vero= ok
        Dim valY As Integer

        ' The badge picture switches to the active image for the duration of the exchange and
        ' returns to BadgeOFF in Err_Routine.
        Picture_Badge.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Badge.png")

        ' Clearing the fields and then calling DoEvents lets the form repaint the empty state
        ' before the blocking serial wait begins.
        Call Programmatore_campi("Pulisci")
        Application.DoEvents()


        Call MessaggioComunicazione("Avvicinare un TAG al programmatore!", False, True)

        If Not porta_rs232.IsOpen Then
            porta_rs232.Open()
        End If

        Stop_prog.Visible = True
        ' Same read request, length 2 followed by command 210, as Applicativi_Programma uses for
        ' service cards.
        Stringa_out(0) = 2
        Stringa_out(1) = 210

        porta_rs232.DiscardInBuffer()                                        'pulisci buffer in
        porta_rs232.Write(Stringa_out, 0, 2)                                  'scrivi stringh out com1

        If presenza_rs232(25, 15) Then                                       'rs232 in ricezione

            ' Reply bytes 21 and 22 both equal to 5 identify a service card, which this routine
            ' refuses to program.
            If Var_instring(21) = 5 And Var_instring(22) = 5 Then 'è una cards di servizio
                Call MessaggioComunicazione("TAG di Servizio non progammabile!", False, True)
            Else

                ' Plant code from bytes 23 (high) and 24 (low). For example, 255 and 255 give
                ' 65535.
                ValoreCodice = Var_instring(23) * 256 + Var_instring(24)

                ' A code of 0 or 65535 is treated as a tag that was never initialized, and nothing
                ' is written.
                If ValoreCodice = 0 Or ValoreCodice = 65535 Then  'codice impianto
                    Call MessaggioComunicazione("TAG mai inizializato contatta il fornitore !", False, True)
                Else
                    ' Codice_Tag is split into four big-endian bytes by repeated division. For
                    ' example, 16909060 gives codice1 = 1, codice2 = 2, codice3 = 3 and codice4 =
                    ' 4. A value of 4294967296 or more makes codice1 exceed 255, and the Byte
                    ' assignment then raises an overflow that lands in Gestione_Errore.
                    codice1 = Int(Val(Codice_Tag.Text) / 16777216)                          'rileva il codice utente del programmatore
                    codice2 = Int((Val(Codice_Tag.Text) - codice1 * 16777216) / 65536)     'rileva il codice utente del programmatore
                    codice3 = Int((Val(Codice_Tag.Text) - codice1 * 16777216 - codice2 * 65536) / 256)     'rileva il codice utente del programmatore
                    codice4 = Val(Codice_Tag.Text) - codice1 * 16777216 - codice2 * 65536 - codice3 * 256   'rileva il codice utente del programmatore

                    ' Every data byte of every slot is zero, so each write frame carries zeros in
                    ' positions 10-13 and the check after the loop expects zeros back.
                    Var_A(0) = 0            'azzera var
                    Var_B(0) = 0            'azzera var
                    Var_C(0) = 0            'azzera var
                    Var_D(0) = 0            'azzera var
                    Var_A(1) = 0            'azzera var
                    Var_B(1) = 0            'azzera var
                    Var_C(1) = 0            'azzera var
                    Var_D(1) = 0            'azzera var
                    Var_A(2) = 0            'azzera var
                    Var_B(2) = 0            'azzera var
                    Var_C(2) = 0            'azzera var
                    Var_D(2) = 0            'azzera var
                    Var_A(3) = 0            'azzera var
                    Var_B(3) = 0            'azzera var
                    Var_C(3) = 0            'azzera var
                    Var_D(3) = 0            'azzera var
                    Var_A(4) = 0            'azzera var
                    Var_B(4) = 0            'azzera var
                    Var_C(4) = 0            'azzera var
                    Var_D(4) = 0            'azzera var

                    ' Frame layout for each slot: length 14, command 100, three bytes set to 1,
                    ' the slot number 1-5 in byte 5, the four code bytes in bytes 6-9, then that
                    ' slot's four data bytes.
                    For k4 As Integer = 0 To 4                              'impianti associati in modalità dati

                        Stringa_out(0) = 14                       'lunghezza stringa
                        Stringa_out(1) = 100                     'codice stringa
                        Stringa_out(2) = 1
                        Stringa_out(3) = 1
                        Stringa_out(4) = 1
                        Stringa_out(5) = k4 + 1
                        Stringa_out(6) = codice1
                        Stringa_out(7) = codice2
                        Stringa_out(8) = codice3
                        Stringa_out(9) = codice4
                        Stringa_out(10) = Var_A(k4)
                        Stringa_out(11) = Var_B(k4)
                        Stringa_out(12) = Var_C(k4)
                        Stringa_out(13) = Var_D(k4)

                        ' The input buffer is discarded before each slot write so that each reply
                        ' is matched to its own frame.
                        porta_rs232.DiscardInBuffer()                                        'pulisci buffer in
                        porta_rs232.Write(Stringa_out, 0, 14)                                 'scrivi stringh out com1
                        ' The first slot that gets no reply ends the loop, leaving later slots
                        ' unwritten. The check below then uses whatever the last reply left in
                        ' Var_instring.
                        If Not presenza_rs232(25, 10) Then Exit For


                    Next


                    ' Success requires reply bytes 1-20 to equal the data bytes of slots 1-5 in
                    ' order, taking A, B, C and D for each slot. With every data byte zero, that
                    ' means twenty zero bytes.
                    If Var_A(0) = Var_instring(1) And Var_B(0) = Var_instring(2) And Var_C(0) = Var_instring(3) And _
                       Var_D(0) = Var_instring(4) And Var_A(1) = Var_instring(5) And Var_B(1) = Var_instring(6) And _
                       Var_C(1) = Var_instring(7) And Var_D(1) = Var_instring(8) And Var_A(2) = Var_instring(9) And _
                       Var_B(2) = Var_instring(10) And Var_C(2) = Var_instring(11) And Var_D(2) = Var_instring(12) And _
                       Var_A(3) = Var_instring(13) And Var_B(3) = Var_instring(14) And Var_C(3) = Var_instring(15) And _
                       Var_D(3) = Var_instring(16) And Var_A(4) = Var_instring(17) And Var_B(4) = Var_instring(18) And _
                       Var_C(4) = Var_instring(19) And Var_D(4) = Var_instring(20) Then

                        'giusti
                        Call Programmatore_campi("Pulisci")
                        ' DoEvents again lets the cleared form repaint before the read values are
                        ' filled in.
                        Application.DoEvents()

                        'aggiorna campi lettoi
                        Badge_serial.Text = Var_instring(23) * 256 + Var_instring(24)
                        ' The key number is built from bytes 15 (high) and 16 (low).
                        NumeroChiave.Text = Var_instring(15) * 256 + Var_instring(16)
                        Badge_serial.BackColor = System.Drawing.Color.Aquamarine

                        Data_ritiro.ForeColor = System.Drawing.Color.Black

                        ' Bytes 17, 18 and 19 hold the day, the month and a two-digit year. All
                        ' three zero means no expiry, shown as Illimitata.
                        If Var_instring(17) = 0 And Var_instring(18) = 0 And Var_instring(19) = 0 Then
                            Data_ritiro.Text = "Illimitata"
                        Else

                            Stringa2 = Format(Var_instring(17), "")
                            ' A single-digit day or month gets a leading zero, so 7 becomes 07.
                            ' The year byte is appended after a fixed 20 prefix.
                            If Len(Stringa2) = 1 Then
                                Stringa2 = "0" & Format(Var_instring(17), "")
                            End If

                            Stringa3 = Format(Var_instring(18), "")
                            If Len(Stringa3) = 1 Then
                                Stringa3 = "0" & Format(Var_instring(18), "")
                            End If
                            Data_ritiro.Text = Stringa2 & "/" & Stringa3 & "/20" & Format(Var_instring(19), "")
                        End If

                        ' Slot 1 code comes from bytes 1 (high) and 2 (low). Zero shows No Prog. A
                        ' positive value is shown on a yellow background and enables
                        ' Button_Azzera_card_nel1. Slots 2-5 repeat this with the byte pairs 3-4,
                        ' 5-6, 7-8 and 9-10 and their own buttons.
                        If (Var_instring(1) * 256) + Var_instring(2) = 0 Then
                            App_1c_leggi_testo.Text = "No Prog"
                        ElseIf (Var_instring(1) * 256) + Var_instring(2) > 0 Then
                            App_1c_leggi.Text = (Var_instring(1) * 256) + Var_instring(2)
                            App_1c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel1.Enabled = True
                            'cerca descrizione impianto
                            impiantiDataTable = ImpiantiTableAdapter.Codice_GetDataBy(Val(ValoreCodice))

                            ' The description is looked up with ValoreCodice, the tag's plant code
                            ' read before the writes. An empty result shows No Archivio.
                            If impiantiDataTable.Rows.Count <> 0 Then
                                App_1c_leggi_testo.Text = impiantiDataTable.Rows(0).Item("Impianto")
                            Else
                                App_1c_leggi_testo.Text = "No Archivio"
                            End If
                        End If

                        If Var_instring(3) * 256 + Var_instring(4) = 0 Then
                            App_2c_leggi_testo.Text = "No Prog"
                        ElseIf Var_instring(3) * 256 + Var_instring(4) > 0 Then
                            App_2c_leggi.Text = (Var_instring(3) * 256) + Var_instring(4)
                            App_2c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel2.Enabled = True
                            'cerca descrizione impianto
                            impiantiDataTable = ImpiantiTableAdapter.Codice_GetDataBy(Val(ValoreCodice))

                            If impiantiDataTable.Rows.Count <> 0 Then
                                App_2c_leggi_testo.Text = impiantiDataTable.Rows(0).Item("Impianto")
                            Else
                                App_2c_leggi_testo.Text = "No Archivio"
                            End If
                        End If

                        If Var_instring(5) * 256 + Var_instring(6) = 0 Then
                            App_3c_leggi_testo.Text = "No Prog"
                        ElseIf Var_instring(5) * 256 + Var_instring(6) > 0 Then
                            App_3c_leggi.Text = (Var_instring(5) * 256) + Var_instring(6)
                            App_3c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel3.Enabled = True
                            'cerca descrizione impianto
                            impiantiDataTable = ImpiantiTableAdapter.Codice_GetDataBy(Val(ValoreCodice))

                            If impiantiDataTable.Rows.Count <> 0 Then
                                App_3c_leggi_testo.Text = impiantiDataTable.Rows(0).Item("Impianto")
                            Else
                                App_3c_leggi_testo.Text = "No Archivio"
                            End If
                        End If

                        If Var_instring(7) * 256 + Var_instring(8) = 0 Then
                            App_4c_leggi_testo.Text = "No Prog"
                        ElseIf Var_instring(7) * 256 + Var_instring(8) > 0 Then
                            App_4c_leggi.Text = (Var_instring(7) * 256) + Var_instring(8)
                            App_4c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel4.Enabled = True
                            'cerca descrizione impianto
                            impiantiDataTable = ImpiantiTableAdapter.Codice_GetDataBy(Val(ValoreCodice))

                            If impiantiDataTable.Rows.Count <> 0 Then
                                App_4c_leggi_testo.Text = impiantiDataTable.Rows(0).Item("Impianto")
                            Else
                                App_4c_leggi_testo.Text = "No Archivio"
                            End If
                        End If

                        If Var_instring(9) * 256 + Var_instring(10) = 0 Then
                            App_5c_leggi_testo.Text = "No Prog"
                        ElseIf Var_instring(9) * 256 + Var_instring(10) > 0 Then
                            App_5c_leggi.Text = (Var_instring(9) * 256) + Var_instring(10)
                            App_5c_leggi.BackColor = System.Drawing.Color.Yellow
                            Button_Azzera_card_nel5.Enabled = True

                            'cerca descrizione impianto
                            impiantiDataTable = ImpiantiTableAdapter.Codice_GetDataBy(Val(ValoreCodice))

                            If impiantiDataTable.Rows.Count <> 0 Then
                                App_5c_leggi_testo.Text = impiantiDataTable.Rows(0).Item("Impianto")
                            Else
                                App_5c_leggi_testo.Text = "No Archivio"
                            End If

                        End If

                        ' Reported only when all twenty bytes matched; the fields above are filled
                        ' only in that case.
                        Call MessaggioComunicazione("TAG Associato con successo!", False, True)
                    Else
                        ' Any mismatch in the twenty bytes ends here, including the case where the
                        ' loop stopped early on a missing reply.
                        Call MessaggioComunicazione("ERRORE nella programmazione Riprovare!", True, True)
                    End If
                End If
            End If
        End If

Err_Routine:

        If porta_rs232.IsOpen Then
            ' stop_lettura with Programmatore hides Stop_prog and closes the port, keeping the
            ' values just shown on the form.
            Call stop_lettura("Programmatore")
        End If
        ' The badge picture returns to its OFF image on every exit through Err_Routine, including
        ' after an error.
        Picture_Badge.Image = System.Drawing.Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/BadgeOFF.png")
        Exit Sub
Gestione_Errore:

        MsgBox(Err.Description)
        Resume Err_Routine
    End Sub


End Class
