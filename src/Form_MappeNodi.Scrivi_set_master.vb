' Sends a site's master settings and its input and sector descriptions to a device over the serial
' port, once the user confirms. Settings come from the DatiDataSet.Sedi row for Master_sede. When
' the site has a linked node and peripheral, descriptions come from input and sector tables
' searched through BindingSources. A one-byte probe answered by 250, 3 opens the exchange. Then a
' series of frames with the same six-byte header is rebuilt in one buffer pre-filled with 255, and
' each write is followed by presenza_rs232 checks. A cancel, a failed check or a runtime error all
' end in one cleanup block that hides the progress UI and closes the port.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indirizzo_App is copied into byte 2 of every frame, so it must fit in a Byte (0 to 255); a
    ''' larger value raises an overflow that the error handler reports. tipo_app only affects the
    ''' extra wait enabled through App_ask.
    ''' </summary>
    Private Sub Scrivi_set_parametri_master(ByVal Indirizzo_App As Integer, ByVal tipo_app As String)
        ' Any runtime error jumps to ERRORE_RS232, which shows Err.Description and resumes at
        ' USCITA, the same cleanup used by a normal exit. Examples are an empty site query or a
        ' value too large for a byte.
        On Error GoTo ERRORE_RS232
        ' Indices 0 to 100 give room beyond the 70 bytes a frame sends, so description text that
        ' runs past byte 69 is kept in memory but not transmitted, up to index 100.
        Dim Valore_testo(100) As Byte
        Dim k, Comando, i, Lt As Integer
        Dim Testo_outstring As String
        Dim messaggio As String
        Dim Stile As Integer
        Dim puntatore As Integer
        Dim Trova As Integer

        Dim Tabella_sic_in As DataTable
        Dim BS_tab_in As New BindingSource
        Dim j, m, E1 As Integer

        Dim Tabella_sic_set As DataTable
        Dim BS_tab_set As New BindingSource
        Dim Tabella_dimm As DataTable
        Dim answer As Integer
        Dim App_ask As Boolean = False


        ' The progress bar and label are shown before the question, so the cancel path also
        ' depends on USCITA to hide them again.
        Barra_par.Value = 0
        Barra_par.Visible = True
        Label_app_tx_rx.Visible = True
        Label_app_tx_rx.Text = "Invio Dati !! "
        messaggio = "ATTENZIONE !! INVIO Dati al sistema. VUOI Continuare ?"
        ' DefaultButton2 makes No the default button, so pressing Enter cancels the transfer.
        Stile = MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2
        answer = MsgBox(messaggio, Stile, "Decidi")

        Select Case answer
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            Case vbYes
                ' Only Rows(0) is read; an empty result raises an error that goes to the handler.
                Tabella_dimm = SediTableAdapter.Parametri_Sede_GetDataBy(Master_sede)
                Tabella_sic_in = Nothing
                Tabella_sic_set = Nothing
                ' Both link columns must be non-null; otherwise both tables stay Nothing and every
                ' description slot is sent as 255.
                If Not IsDBNull(Tabella_dimm.Rows(0).Item("SIC_Abinata_Nodo")) And Not IsDBNull(Tabella_dimm.Rows(0).Item("SIC_Abinata_Periferica")) Then
                    Tabella_sic_in = Sicurezza_IngressiTableAdapter.Tabella_ingressi_centrale_GetDataBy(Tabella_dimm.Rows(0).Item("SIC_Abinata_Periferica"), Tabella_dimm.Rows(0).Item("SIC_Abinata_Nodo"))
                    BS_tab_in.DataSource = Tabella_sic_in
                    Tabella_sic_set = Sicurezza_SettoriTableAdapter.Tabella_settori_centrale_GetDataBy(Tabella_dimm.Rows(0).Item("SIC_Abinata_Periferica"), Tabella_dimm.Rows(0).Item("SIC_Abinata_Nodo"))
                    BS_tab_set.DataSource = Tabella_sic_set
                End If
                ' Trova turns Master_sede into a zero-based position in DatiDataSet.Sedi, so site
                ' 1 reads row 0; it is a row position, not a key lookup.
                Trova = Master_sede - 1
                ' Only a "Master Lan" at address 252 gets an extra wait after each frame, asking
                ' for one byte more than the frame length.
                If tipo_app = "Master Lan" And Indirizzo_App = 252 Then App_ask = True
                If Not porta_rs232.IsOpen Then porta_rs232.Open()
                ' The probe is a single byte 102; the input buffer is emptied first so stale bytes
                ' cannot be taken for the reply.
                Valore_testo(0) = 102
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Valore_testo, 0, 1)
                ' A false result leaves the Select at once and reaches USCITA.
                If Not presenza_rs232(3, 5) Then
                    MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    Exit Select
                Else
                    ' The reply is judged by the first two bytes of Var_instring; anything but 250
                    ' then 3 falls to the Else message at the end.
                    If Var_instring(0) = 250 And Var_instring(1) = 3 Then
                        Rem gestione informazioni MASTER
                        For i = 0 To 80 Step 1
                            Valore_testo(i) = 255
                        Next i
                        ' Each flag becomes 0 or 1 in bytes 6 and 7.
                        If DatiDataSet.Sedi.Rows(Trova).Item("Accesso_autenticato") = False Then Valore_testo(6) = 0
                        If DatiDataSet.Sedi.Rows(Trova).Item("Accesso_autenticato") = True Then Valore_testo(6) = 1
                        If DatiDataSet.Sedi.Rows(Trova).Item("Notifiche_allarmi") = False Then Valore_testo(7) = 0
                        If DatiDataSet.Sedi.Rows(Trova).Item("Notifiche_allarmi") = True Then Valore_testo(7) = 1

                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("IP_Provaider_posta")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("IP_Provaider_posta")
                        End If
                        ' The mail server text starts at byte 8, leaving 16 bytes before the port
                        ' field at 24. Longer text continues past 23, and the port characters
                        ' written next overwrite only as many bytes as the port text has.
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(8 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next
                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Porta_posta")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("Porta_posta")
                        End If
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(24 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next

                        ' &H77C0 is split into 119 (&H77) in byte 4 and 192 (&HC0) in byte 5.
                        ' &H77C0, &H7800 and &H7840 are 64 apart, the size of the payload in bytes
                        ' 6 to 69.
                        Comando = &H77C0
                        ' Header shared by all frames: 253 first, byte 1 equal to the count passed
                        ' to Write, byte 2 the address, byte 3 fixed at 80, bytes 4 and 5 the
                        ' command.
                        Valore_testo(0) = 253
                        Valore_testo(1) = 70
                        Valore_testo(2) = Indirizzo_App
                        Valore_testo(3) = 80
                        Valore_testo(4) = Comando \ 256
                        Valore_testo(5) = Comando Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Valore_testo, 0, 70)
                        ' With App_ask the first wait asks for 71, one more than the 70 bytes
                        ' sent; the 38-byte frame below asks for 39.
                        If App_ask Then
                            If Not presenza_rs232(71, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit Select
                            End If
                        End If
                        ' Every frame then needs presenza_rs232(3, 2) to succeed. Exit Select here
                        ' also leaves any enclosing For loops and goes straight to USCITA.
                        If Not presenza_rs232(3, 2) Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            Exit Select
                        End If
                        ' This frame sends only bytes 0 to 37, so clearing up to 38 covers it.
                        For i = 0 To 38 Step 1
                            Valore_testo(i) = 255
                        Next i
                        If DatiDataSet.Sedi.Rows(Trova).Item("Lan_allarmi") = False Then Valore_testo(6) = 0
                        If DatiDataSet.Sedi.Rows(Trova).Item("Lan_allarmi") = True Then Valore_testo(6) = 1
                        If DatiDataSet.Sedi.Rows(Trova).Item("Rele_master") = False Then Valore_testo(7) = 0
                        If DatiDataSet.Sedi.Rows(Trova).Item("Rele_master") = True Then Valore_testo(7) = 1
                        ' These four values are copied as numbers into bytes 22 to 25. A DBNull
                        ' leaves 255, and a value above 255 overflows into the error handler.
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Nodo_master_AL")) Then Valore_testo(22) = DatiDataSet.Sedi.Rows(Trova).Item("Nodo_master_AL")
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Periferica_master_AL")) Then Valore_testo(23) = DatiDataSet.Sedi.Rows(Trova).Item("Periferica_master_AL")
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Dato_H_master_AL")) Then Valore_testo(24) = DatiDataSet.Sedi.Rows(Trova).Item("Dato_H_master_AL")
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Dato_L_master_AL")) Then Valore_testo(25) = DatiDataSet.Sedi.Rows(Trova).Item("Dato_L_master_AL")

                        ' &H40 gives 0 in byte 4 and 64 in byte 5.
                        Comando = &H40
                        Valore_testo(0) = 253
                        Valore_testo(1) = 38
                        Valore_testo(2) = Indirizzo_App
                        Valore_testo(3) = 80
                        Valore_testo(4) = Comando \ 256
                        Valore_testo(5) = Comando Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Valore_testo, 0, 38)
                        If App_ask Then
                            If Not presenza_rs232(39, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit Select
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            Exit Select
                        End If


                        ' User name at byte 6 and password at byte 38 form two 32-byte fields that
                        ' fill the payload from 6 to 69.
                        For i = 0 To 80 Step 1
                            Valore_testo(i) = 255
                        Next i
                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("User_posta")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("User_posta")
                        End If
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(6 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next

                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Pw_posta")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("Pw_posta")
                        End If
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(38 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next

                        Comando = &H7800
                        Valore_testo(0) = 253
                        Valore_testo(1) = 70
                        Valore_testo(2) = Indirizzo_App
                        Valore_testo(3) = 80
                        Valore_testo(4) = Comando \ 256
                        Valore_testo(5) = Comando Mod 256
                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Valore_testo, 0, 70)
                        If App_ask Then
                            If Not presenza_rs232(71, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit Select
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            Exit Select
                        End If
                        ' The same two-field layout carries the sender address and sender name
                        ' with command &H7840.
                        For i = 0 To 80 Step 1
                            Valore_testo(i) = 255
                        Next i
                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Mittente_indirizzo")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("Mittente_indirizzo")
                        End If
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(6 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next
                        Testo_outstring = ""
                        If Not IsDBNull(DatiDataSet.Sedi.Rows(Trova).Item("Mittente_nome")) Then
                            Testo_outstring = DatiDataSet.Sedi.Rows(Trova).Item("Mittente_nome")
                        End If
                        Lt = Len(Testo_outstring)
                        For k = 1 To Lt Step 1
                            Valore_testo(38 + k - 1) = Asc(Mid(Testo_outstring, k, 1))
                        Next
                        Comando = &H7840
                        Valore_testo(0) = 253
                        Valore_testo(1) = 70
                        Valore_testo(2) = Indirizzo_App
                        Valore_testo(3) = 80
                        Valore_testo(4) = Comando \ 256
                        Valore_testo(5) = Comando Mod 256


                        porta_rs232.DiscardInBuffer()
                        porta_rs232.Write(Valore_testo, 0, 70)
                        If App_ask Then
                            If Not presenza_rs232(71, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit Select
                            End If
                        End If
                        If Not presenza_rs232(3, 2) Then
                            MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                            Exit Select
                        End If
                        ' The bar is moved before the input descriptions; inside the loop it
                        ' advances with j out of 15.
                        Aggiorna_Barra(Barra_par, 80, 85, 100, 100)
                        puntatore = 0
                        ' 16 frames of 4 slots cover inputs 1 to 64. Slot m of frame j is input
                        ' j*4+m+1, and its 16-byte description starts at 6+m*16. For example, j=2,
                        ' m=3 is input 12 at bytes 54 to 69.
                        For j = 0 To 15 Step 1
                            For i = 0 To 80 Step 1
                                Valore_testo(i) = 255
                            Next i
                            For m = 0 To 3
                                ' With no input table nothing is searched and the four slots stay
                                ' 255, but the frame is still sent.
                                If Tabella_sic_in Is Nothing OrElse puntatore > Tabella_sic_in.Rows.Count Then
                                Else
                                    ' An input number with no row jumps to fuori and leaves its
                                    ' slot at 255. The position from Find is reused in i as a row
                                    ' index of Tabella_sic_in, which lines up because the
                                    ' BindingSource has no sort or filter here.
                                    If BS_tab_in.Find("Ingresso", (j * 4 + m + 1)) > -1 Then
                                        i = BS_tab_in.Find("Ingresso", (j * 4 + m + 1))
                                        puntatore = puntatore + 1
                                    Else
                                        GoTo fuori
                                    End If
                                    Testo_outstring = ""
                                    If Not IsDBNull(Tabella_sic_in.Rows(i).Item("Descrizione")) Then
                                        Testo_outstring = Tabella_sic_in.Rows(i).Item("Descrizione")
                                    End If
                                    E1 = Len(Testo_outstring)
                                    For k = 1 To E1 Step 1
                                        Valore_testo(6 + (m * 16) + (k - 1)) = Asc(Mid(Testo_outstring, k, 1))
                                    Next
                                End If
fuori:
                            Next m
                            ' j=0 gives &H67C0 (bytes 103, 192) and j=15 gives &H6B80 (bytes 107,
                            ' 128), one 64-byte block per frame.
                            Comando = (&H67C0) + (j * 64)
                            Valore_testo(0) = 253
                            Valore_testo(1) = 70
                            Valore_testo(2) = Indirizzo_App
                            Valore_testo(3) = 80
                            Valore_testo(4) = Comando \ 256
                            Valore_testo(5) = Comando Mod 256

                            porta_rs232.DiscardInBuffer()
                            porta_rs232.Write(Valore_testo, 0, 70)
                            If App_ask Then
                                If Not presenza_rs232(71, 2) Then
                                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                    Exit Select
                                End If
                            End If
                            If Not presenza_rs232(3, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit Select
                            End If
                            Aggiorna_Barra(Barra_par, 85, 98, j, 15)
                        Next
                        ' Sectors 1 to 16 use the same slot layout in 4 frames; commands run from
                        ' &H6FC0 to &H7080 for j=3.
                        puntatore = 0
                        For j = 0 To 3 Step 1
                            For i = 0 To 80 Step 1
                                Valore_testo(i) = 255
                            Next i
                            For m = 0 To 3
                                If Tabella_sic_set Is Nothing OrElse puntatore > Tabella_sic_set.Rows.Count Then
                                Else

                                    If BS_tab_set.Find("Settore", (j * 4 + m + 1)) > -1 Then
                                        i = BS_tab_set.Find("Settore", (j * 4 + m + 1))
                                        puntatore = puntatore + 1
                                    Else
                                        GoTo fuori1
                                    End If


                                    Testo_outstring = ""
                                    If Not IsDBNull(Tabella_sic_set.Rows(i).Item("Descrizione")) Then
                                        Testo_outstring = Tabella_sic_set.Rows(i).Item("Descrizione")
                                    End If
                                    E1 = Len(Testo_outstring)
                                    For k = 1 To E1 Step 1
                                        Valore_testo(6 + (m * 16) + (k - 1)) = Asc(Mid(Testo_outstring, k, 1))
                                    Next
                                End If
fuori1:
                            Next m
                            Comando = &H6FC0 + (j * 64)
                            Valore_testo(0) = 253
                            Valore_testo(1) = 70
                            Valore_testo(2) = Indirizzo_App
                            Valore_testo(3) = 80
                            Valore_testo(4) = Comando \ 256
                            Valore_testo(5) = Comando Mod 256

                            porta_rs232.DiscardInBuffer()
                            porta_rs232.Write(Valore_testo, 0, 70)
                            If App_ask Then
                                If Not presenza_rs232(71, 2) Then
                                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                    ' Exit For leaves only the sector loop. Nothing follows it
                                    ' inside the Select, so control still reaches USCITA; this
                                    ' loop does not update the progress bar.
                                    Exit For
                                End If
                            End If
                            If Not presenza_rs232(3, 2) Then
                                MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                                Exit For
                            End If
                        Next
                    Else
                        MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                    End If
                End If
        End Select
' All paths end here, including cancel and errors: the progress UI is hidden and the port is
' closed if it is open.
USCITA:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        If porta_rs232.IsOpen Then porta_rs232.Close()
        Exit Sub
' The error text is shown, then Resume USCITA clears the error and runs the same cleanup.
ERRORE_RS232:
        MsgBox(Err.Description)
        Resume USCITA
    End Sub

End Class
