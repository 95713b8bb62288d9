' Runs maintenance commands on one device of the selected node over the serial port: resetting its
' ID, changing it, assigning it by hardware, or checking for it at one address or across every
' address. Azioni_avanzate_ID opens the port, confirms that the node answers, and then dispatches
' on the request string. Each command sends a six-byte frame or a set of presence checks, and the
' group's icons and the main picture are then updated to show the result. The shared field valore
' decides at the end whether the port is closed and the controls re-enabled, or whether they stay
' locked for the timer-driven assignment started by CAMBIO-IDHDW.
Imports System.IO
Imports System.Threading
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Carries out one advanced ID command on the device in Periferiche_row, picked by Richiesta:
    ''' "RESET-ID", "RESET-CAMBIOID", "CAMBIO-IDHDW", "SCAN-ID" or "SCANTIPO-ID"; any other value
    ''' just falls through to cleanup.
    ''' </summary>
    Private Sub Azioni_avanzate_ID(ByVal Richiesta As String)
        ' Every runtime error, including a CByte overflow on an ID above 255, shows its
        ' description and resumes at fine, so the controls are restored whenever valore is 0.
        On Error GoTo errore

        Dim buffer_byte(100) As Byte, Lcheksum As Byte, ls_comando As String, i As Integer, Indirizzo_finale As Integer, Trovato As Boolean
        Dim Primo_indirizzo_libero As Object
        Dim Nome_periferica As String
        Dim vnomedato, ls_messaggio, Ris_Scansione As String, Stile As Integer

        ' Reset so that cleanup at fine runs; only the CAMBIO-IDHDW timer path sets it to a
        ' non-zero value.
        valore = 0
        Trovato = False
        Primo_indirizzo_libero = ""
        ' Command buttons stay disabled while serial traffic is in progress and are re-enabled
        ' only at fine.
        Group_comand.Enabled = False
        Ricevi_invia_periferiche.Enabled = False
        Chiudi_pannello_periferica.Enabled = False
        Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                        "/Resources/download.png")
        If Not porta_rs232.IsOpen Then
            porta_rs232.Open()
        End If

        ' After the node presence check, the code reads Var_instring(0) as the responding node and
        ' Var_instring(1) as a value that must be 4 before any device command is sent.
        If presenza_rs232_nodo(Nodo_selezionato) = False Then
            MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 2000)
        Else
            If Var_instring(0) <> CDbl(Nodo_selezionato) Or Var_instring(1) <> 4 Then
                MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True, 2000)
            Else
                Select Case Richiesta

                    Case "RESET-ID"
                        ' Three device types are refused here before any serial traffic takes
                        ' place.
                        Nome_periferica = Periferica_principale(Periferiche_row.Item("Tipo"))
                        If Nome_periferica = "AKITA08" Or Nome_periferica = "GSM" Or Nome_periferica = "PABX" Then

                            MsgBox("Attenzione !!!!   Periferica " & Nome_periferica & _
                                   vbCr & vbCr & _
                                   "                  Configurabile solo da SW Propietario !  ")

                            GoTo fine
                        End If
                        If IsDBNull(Periferiche_row.Item("Numero")) Then
                            MessaggioComunicazione("La periferica non è in elenco !", False, True, 2000)
                            GoTo fine
                        End If
                        ' Both the reset frame and the confirmation text use the device's current
                        ' ID from the list.
                        Indirizzo_finale = CInt(Periferiche_row.Item("Numero"))

                        ls_messaggio = "ATTENZIONE !! Vuoi Resettare ID " & Format(Indirizzo_finale) & _
                                        vbCr & "La periferica resettata non verrà riconusciuta sul BUS." & _
                                        vbCr & vbCr & "VUOI Continuare?"
                        ' DefaultButton2 makes No the default answer, so pressing Enter cancels
                        ' the reset.
                        Stile = MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2

                        Select Case MsgBox(ls_messaggio, Stile, "Procedura Reset ID Periferica ")
                            Case MsgBoxResult.No
                                MessaggioComunicazione("Operazione Annullata !!!! ", False, True, 3000)
                            Case MsgBoxResult.Yes
                                ' Presence is checked at the stored ID, and the type that answers
                                ' must match the listed type before the frame is sent; otherwise
                                ' only a message is shown.
                                If presenza_periferica(Nodo_selezionato, Indirizzo_finale) = True Then
                                    Nome_periferica = Periferica_principale(Periferiche_row.Item("Tipo"))
                                    ' Periferica_principale may return an empty string, and the
                                    ' raw Tipo value is then used for the comparison.
                                    If Nome_periferica = "" Then
                                        Nome_periferica = Periferiche_row.Item("Tipo")
                                    End If
                                    If Nome_periferica = converti_tipo_periferica_stringa(Var_instring(2)) Then
                                        ' Pauses for half a second after the presence query before
                                        ' writing the command frame.
                                        Thread.Sleep(500)
                                        ' Frame layout: node, 6, &H78, current ID, new ID (0
                                        ' here), then the XOR of bytes 0 to 4; for example node 1
                                        ' and ID 5 give 1 Xor 6 Xor &H78 Xor 5 Xor 0 = &H7A.
                                        Lcheksum = 0
                                        buffer_byte(0) = CByte(Nodo_selezionato)
                                        buffer_byte(1) = 6
                                        buffer_byte(2) = &H78
                                        buffer_byte(3) = CByte(Indirizzo_finale)
                                        buffer_byte(4) = 0
                                        For i = 0 To 4
                                            Lcheksum = Lcheksum Xor buffer_byte(i)
                                        Next
                                        buffer_byte(5) = Lcheksum
                                        ' Stale bytes are discarded so that any later read is not
                                        ' mixed with earlier replies.
                                        porta_rs232.DiscardInBuffer()
                                        porta_rs232.Write(buffer_byte, 0, 6)
                                        Stop_scansione.Visible = False
                                        ' The EL.png suffix marks the device as no longer
                                        ' answering at its listed ID.
                                        Ris_Scansione = "EL.png"
                                        Aggiorna_icone_Periferica(Ris_Scansione)

                                        Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                        "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "EL.png")

                                        vnomedato = "ID default di Fabbrica "

                                    Else
                                        vnomedato = "Il Tipo di Periferica connessa non Coincide !!! Tipo " & converti_tipo_periferica_stringa(Var_instring(2))
                                    End If

                                Else

                                    vnomedato = "Periferica " + Periferiche_row.Item("Tipo") + " ID " + _
                                    Periferiche_row.Item("Numero").ToString + "     Non trovata !!"
                                    Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                             "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "EL.png")

                                End If

                                MsgBox(vnomedato)

                        End Select


                    Case "RESET-CAMBIOID"
                        If IsDBNull(Periferiche_row.Item("Numero")) Then
                            MessaggioComunicazione("La periferica non è in elenco !", False, True, 2000)
                            GoTo fine
                        End If
                        Primo_indirizzo_libero = InputBox("Cambia ID " & Format(Periferiche_row.Item("Numero"), "") & " della Periferica inserendo nuovo ID --- ", _
                                                        "Confermi sostituzione ?")
                        ' A cancelled InputBox returns an empty string; that value and "0" both
                        ' abort without sending anything.
                        If IsDBNull(Primo_indirizzo_libero) Or Primo_indirizzo_libero = "" Or Primo_indirizzo_libero = "0" Then
                            GoTo fine
                        End If
                        ' A new ID is refused if the node's list already holds it or if a device
                        ' already answers at it on the bus.
                        If PerifericheTableAdapter.Periferiche_Presenti_Nodo_Numero(ID_NODO, Val(Primo_indirizzo_libero)) > 0 Then
                            vnomedato = "Il numero ID inserito appartiene già ad una Periferica in elenco !!! "
                        Else
                            If presenza_periferica(Nodo_selezionato, Val(Primo_indirizzo_libero)) = True Then
                                vnomedato = "Il numero ID inserito appartiene già ad una Periferica connessa !!! Tipo " & converti_tipo_periferica_stringa(Var_instring(2))
                            Else

                                ' This presence query overwrites Var_instring again, so the type
                                ' check below compares against the device at the old ID, not the
                                ' new one.
                                If presenza_periferica(Nodo_selezionato, Periferiche_row.Item("Numero")) = True Then
                                    Nome_periferica = Periferica_principale(Periferiche_row.Item("Tipo"))
                                    If Nome_periferica = "" Then
                                        Nome_periferica = Periferiche_row.Item("Tipo")
                                    End If
                                    If Nome_periferica = converti_tipo_periferica_stringa(Var_instring(2)) Then
                                        Thread.Sleep(500)
                                        Lcheksum = 0
                                        buffer_byte(0) = CByte(Nodo_selezionato)
                                        buffer_byte(1) = 6
                                        buffer_byte(2) = &H78
                                        ' Byte 3 carries the old ID and byte 4 the new one; the
                                        ' checksum is built the same way as for a reset.
                                        buffer_byte(3) = Periferiche_row.Numero
                                        buffer_byte(4) = CByte(Val(Primo_indirizzo_libero))
                                        For i = 0 To 4
                                            Lcheksum = Lcheksum Xor buffer_byte(i)
                                        Next
                                        buffer_byte(5) = Lcheksum
                                        porta_rs232.DiscardInBuffer()
                                        porta_rs232.Write(buffer_byte, 0, 6)
                                        Stop_scansione.Visible = False
                                        Ris_Scansione = "ON.png"
                                        Aggiorna_icone_Periferica(Ris_Scansione)

                                        Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                        "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "ON.png")
                                        ' The list is updated only after the frame has been
                                        ' written, and only on this success path.
                                        Sostituisci_ID_elenco(CInt(Val(Primo_indirizzo_libero)))
                                        vnomedato = "ID Sostituito !!"
                                    Else
                                        vnomedato = "Il Tipo di Periferica connessa non Coincide !!! Tipo " & converti_tipo_periferica_stringa(Var_instring(2))
                                    End If

                                Else
                                    vnomedato = "Periferica " + Periferiche_row.Item("Tipo") + " ID " + _
                                    Periferiche_row.Item("Numero").ToString + "     Non trovata !!"
                                    Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                             "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & "EL.png")


                                End If
                            End If
                        End If

                        MsgBox(vnomedato)



                    Case "CAMBIO-IDHDW"
                        Nome_periferica = Periferica_principale(Periferiche_row.Item("Tipo"))
                        If Nome_periferica = "AKITA08" Or Nome_periferica = "GSM" Or Nome_periferica = "PABX" Then

                            MsgBox("Attenzione !!!!   Periferica " & Nome_periferica & _
                                   vbCr & vbCr & _
                                   "                  Configurabile solo da SW Propietario !  ")

                            GoTo fine
                        End If
                        Barra_scan.Value = 0
                        Barra_scan.Visible = True

                        If IsDBNull(Periferiche_row.Item("Numero")) Then
                            MessaggioComunicazione("La periferica non è in elenco !", False, True, 2000)
                            GoTo fine
                        End If
                        ' If a device already answers at the listed ID, only its type is compared,
                        ' using the raw Tipo rather than Periferica_principale, and no frame is
                        ' sent.
                        If presenza_periferica(Nodo_selezionato, Periferiche_row.Item("Numero")) = True Then
                            vnomedato = ""
                            If Periferiche_row.Item("Tipo") = converti_tipo_periferica_stringa(Var_instring(2)) Then
                                Ris_Scansione = "ON.png"
                                vnomedato = "Periferica " + Periferiche_row.Item("Tipo") + " ID " + _
                                Periferiche_row.Item("Numero").ToString + "     Id Assegnato OK !!"
                            Else
                                Ris_Scansione = "EL.png"
                                vnomedato = "Conflitto Id già assegnato alla Periferiche Tipo " & converti_tipo_periferica_stringa(Var_instring(2))
                            End If
                            Aggiorna_icone_Periferica(Ris_Scansione)
                            Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                                       "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & Ris_Scansione)
                            If vnomedato <> "" Then MsgBox(vnomedato)
                        Else
                            ' With no device at the ID, assignment is handed over to the timer and
                            ' Assegna_ID_Periferica; valore = 10 skips the cleanup at fine, so the
                            ' port stays open and the controls stay disabled.
                            Timer_Assegna_ID_Periferiche.Enabled = True
                            valore = 10
                            Stop_scansione.Location = New Point(334, 117)
                            stop_scansione_periferiche = False
                            Stop_scansione.Visible = True
                            Stop_scansione.Focus()
                            Assegna_ID_Periferica()

                        End If

                    ' A read-only check at the listed ID: ON.png for a matching type, EL.png for a
                    ' different type or no answer.
                    Case "SCAN-ID"
                        vnomedato = ""
                        If presenza_periferica(Nodo_selezionato, Periferiche_row.Item("Numero")) = True Then
                            If Periferiche_row.Item("Tipo") = converti_tipo_periferica_stringa(Var_instring(2)) Then
                                Ris_Scansione = "ON.png"
                            Else
                                Ris_Scansione = "EL.png"
                                vnomedato = "Conflitto Id già assegnato alla Periferiche Tipo " & converti_tipo_periferica_stringa(Var_instring(2))
                            End If
                        Else
                            Ris_Scansione = "EL.png"
                            vnomedato = "Periferica " + Periferiche_row.Item("Tipo") + " ID " + _
                            Format(Periferiche_row.Item("Numero"), "") + "     Non trovata !!"
                        End If
                        Aggiorna_icone_Periferica(Ris_Scansione)
                        Imag_par1.BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                                                      "/Resources/" & Immag_Periferiche(Periferiche_row.Item("Tipo")) & Ris_Scansione)
                        If vnomedato <> "" Then MsgBox(vnomedato)
                    ' Scans addresses 0 to 149 for devices of this row's type and lists every ID
                    ' that each found device occupies.
                    Case "SCANTIPO-ID"
                        Barra_scan.Value = 0
                        Barra_scan.Visible = True
                        stop_scansione_periferiche = False
                        Stop_scansione.Location = New Point(334, 33)
                        Stop_scansione.Visible = True
                        Stop_scansione.Focus()
                        Label_periferica_test.ForeColor = Color.DarkGreen
                        vnomedato = "Periferiche " + Periferiche_row.Item("Tipo") + " Trovate ?"
                        ' i holds the first address not yet covered by a found device; smaller
                        ' addresses are skipped without querying.
                        i = 0
                        For Indirizzo_finale = 0 To 149
                            ' Builds a three-digit label: for 7, "0007" with Mid from position 2
                            ' gives "007"; for 42, "00042" from position 3 gives "042".
                            ls_comando = "000" & Format(Indirizzo_finale, "")
                            Label_periferica_test.Text = Mid(ls_comando, Len(Format(Indirizzo_finale, "")) + 1, 3)
                            ' stop_scansione_periferiche is checked once per address, so a stop
                            ' request ends the loop before the next query.
                            If stop_scansione_periferiche = True Then
                                Label_periferica_test.Text = Format(Periferiche_row.Item("Numero"), "000")
                                Exit For
                            End If
                            If Indirizzo_finale < i Then
                            ElseIf (presenza_periferica(Nodo_selezionato, Indirizzo_finale)) Then
                                Nome_periferica = Periferica_principale(Periferiche_row.Item("Tipo"))
                                If Nome_periferica = "" Then
                                    Nome_periferica = Periferiche_row.Item("Tipo")
                                End If
                                If Nome_periferica = converti_tipo_periferica_stringa(Var_instring(2)) Then
                                    Trovato = True
                                    ' Var_instring(3) is used as the first ID of the found device,
                                    ' and Indirizzi_impiegati gives how many consecutive IDs it
                                    ' occupies.
                                    i = Indirizzi_impiegati(Nome_periferica)
                                    For ii As Integer = 0 To i - 1
                                        vnomedato = vnomedato & vbCr & "ID n° " & Format(Var_instring(3) + ii)
                                    Next
                                    ' Both branches set i to Var_instring(3) plus the count; for
                                    ' example, a count of 4 with start 10 found at 12 gives 4 - 2
                                    ' + 12 = 14, so addresses 11 to 13 are skipped.
                                    If Indirizzo_finale - Var_instring(3) = 0 Then
                                        i = i + Indirizzo_finale
                                    Else
                                        i = i - (Indirizzo_finale - Var_instring(3)) + Indirizzo_finale
                                    End If
                                End If
                            End If
                            ' Passes the current address and 150, the number of addresses scanned,
                            ' to Aggiorna_Barra after each step.
                            Aggiorna_Barra(Barra_scan, 0, 100, Indirizzo_finale, 150)
                            Thread.Sleep(100)
                        Next
                        ' On success the label goes back to the row's own ID, shown in red.
                        If Trovato Then
                            ls_comando = "000" & Format(Periferiche_row.Item("Numero"), "")
                            Label_periferica_test.ForeColor = Color.Red
                            Label_periferica_test.Text = Mid(ls_comando, Len(Format(Periferiche_row.Numero, "")) + 1, 3)

                        Else
                            vnomedato = "Nessuna Periferica " + Periferiche_row.Item("Tipo") + " trovata !!"
                        End If
                        Barra_scan.Visible = False
                        Stop_scansione.Visible = False
                        MsgBox(vnomedato)

                End Select
            End If

        End If

fine:
        ' Skipped when the timer-driven assignment is in progress, which leaves the port and the
        ' disabled controls to that flow.
        If valore = 0 Then
            If porta_rs232.IsOpen Then
                porta_rs232.Close()
            End If
            Barra_scan.Visible = False
            Stop_scansione.Visible = False
            Group_comand.Enabled = True
            Ricevi_invia_periferiche.Enabled = True
            Chiudi_pannello_periferica.Enabled = True

        End If
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume fine

    End Sub

    ''' <summary>
    ''' Applies a result icon to every device in the same group as the current row, found by its
    ''' Attuatore value and the node.
    ''' </summary>
    Private Sub Aggiorna_icone_Periferica(ByVal Ris_Scansione As String)
        On Error GoTo errore
        Dim tipo_ico As String, n_ico As Integer

        With PerifericheTableAdapter.Periferica_Gruppo_delete(ID_NODO, Periferiche_row.Item("Attuatore"))
            If .Rows.Count > 0 Then
                For i As Integer = 0 To .Rows.Count - 1
                    n_ico = .Rows.Item(i).Item("ID_Periferiche")
                    tipo_ico = .Rows.Item(i).Item("Tipo")
                    ' Icons are looked up by the name "Icona" plus the device ID; rows with no
                    ' matching control are skipped.
                    If Not IsNothing(Me.Controls("Icona" & Format(n_ico, ""))) Then
                        ' Only devices that Consenti_Interogazzione_Periferica accepts get the
                        ' scan result suffix; all others always show ON.png.
                        If Consenti_Interogazzione_Periferica(tipo_ico) Then
                            Me.Controls("Icona" & Format(n_ico, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                            "/Resources/" & Immag_Periferiche(tipo_ico) & Ris_Scansione)
                        Else
                            Me.Controls("Icona" & Format(n_ico, "")).BackgroundImage = Image.FromFile(Directory.GetCurrentDirectory() + _
                            "/Resources/" & Immag_Periferiche(tipo_ico) & "ON.png")
                        End If
                    End If

                Next
            Else
                ' An empty group leaves every icon unchanged.
                MsgBox("Gruppo periferiche non esiste in elenco !!!")
            End If
        End With

fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Handles one step of the timer-driven ID assignment started by CAMBIO-IDHDW.
    ''' </summary>
    Private Sub Timer_Assegna_ID_Periferiche_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Assegna_ID_Periferiche.Tick
        On Error GoTo errore

        ' valore, set to 10 when the assignment starts, is shown against 100 on the progress bar.
        Aggiorna_Barra(Barra_scan, 0, 100, valore, 100)
        ' The timer disables itself before calling Assegna_ID_Periferica, so each tick runs one
        ' step and another tick comes only if the timer is enabled again.
        Timer_Assegna_ID_Periferiche.Enabled = False
        Assegna_ID_Periferica()


fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
End Class
