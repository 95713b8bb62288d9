Partial Public Class Form_MappeNodi

    ''' <summary>
    ''' The third argument is true only for a "Master Lan" app at address 252. That makes the master
    ''' send wait for an extra 71-byte reply before its 3-byte acknowledgement.
    ''' </summary>
    Private Sub Scrivi_set_scenari_master(ByVal Indirizzo_App As Integer, ByVal tipo_app As String)
        Scrivi_scenari("Master-Master", Indirizzo_App, tipo_app = "Master Lan" And Indirizzo_App = 252)
    End Sub

    ''' <summary>
    ''' The node number is passed where the master path passes the app address. With master False
    ''' the frames go straight to the node; with True they are routed through the master.
    ''' </summary>
    Private Sub Scrivi_Scenari_Nodi(ByVal master As Boolean, ByVal Numero_nodo As Integer)
        Scrivi_scenari(If(master, "Master-Nodo", "Nodo-Nodo"), Numero_nodo, False)
    End Sub

    ' Sends the 40 scenario slots of the archive, the same blocks Leggi_set_scenari reads: master
    ' @16000 [FD,46,app,50,aH,aL,64 bytes]->3; node via master @23168 [FD,48,FA,BE,node,40,aH,aL,64
    ' bytes]->9 (byte 7 = C8); node direct @23168 [node,47,82,40,aH,aL,64 bytes,xor]->3.
    Private Sub Scrivi_scenari(ByVal Richiesta As String, ByVal Indirizzo_App As Integer, ByVal LANx2_CPU As Boolean)
        ' Any runtime error shows its text and resumes at Fine_invio, so the bar is hidden and the
        ' port closed on that path too.
        On Error GoTo errore
        Dim buffer_out(100) As Byte
        Dim Tab As DataTable
        Dim scenario As Integer
        Dim k As Integer
        Dim Indirizzo As Integer
        Dim Checksum As Byte
        ' The second button is the default, so pressing Enter cancels without opening the port.
        If MsgBox("ATTENZIONE !! Vuoi Inviare gli Scenari al sistema ?", vbYesNo + vbQuestion + vbDefaultButton2, "Decidi") = vbNo Then
            MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            GoTo Fine_invio
        End If
        ' Slot n is filled from row n of this table as returned, so row order decides which device
        ' slot each scenario lands in.
        Tab = ScenariTableAdapter.GetData
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        Barra_par.Value = 0
        Barra_par.Visible = True
        Label_app_tx_rx.Visible = True
        Label_app_tx_rx.Text = "Invio Dati !! "
        ' A direct node must echo its own number in byte 0 and 4 in byte 1. Both master paths
        ' instead send the single byte &H66 and expect &HFA then 3.
        If Richiesta = "Nodo-Nodo" Then
            If Not presenza_rs232_nodo(Indirizzo_App) Then
                MessaggioComunicazione("Connessione al Nodo non riuscita! Riprovare", True, True)
                GoTo Fine_invio
            End If
            If (Var_instring(0) <> Indirizzo_App) Or (Var_instring(1) <> &H4) Then
                MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True)
                GoTo Fine_invio
            End If
        Else
            buffer_out(0) = &H66
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(buffer_out, 0, 1)
            If Not presenza_rs232(3, 5) OrElse (Var_instring(0) <> &HFA) Or (Var_instring(1) <> 3) Then
                MessaggioComunicazione("Connessione al MASTER non riuscita! Riprovare", True, True)
                GoTo Fine_invio
            End If
        End If
        ' Each slot's address is base plus 64 times the slot, split high and low. For master slot
        ' 2 that is 16128, giving 63 and 0. For node slot 1 it is 23232, giving 90 and 192.
        For scenario = 0 To 39
            Select Case Richiesta
                Case "Master-Master"
                    Indirizzo = 16000 + scenario * 64
                    buffer_out(0) = &HFD
                    buffer_out(1) = &H46
                    buffer_out(2) = Indirizzo_App
                    buffer_out(3) = &H50
                    k = 4
                Case "Master-Nodo"
                    Indirizzo = 23168 + scenario * 64
                    buffer_out(0) = &HFD
                    buffer_out(1) = &H48
                    buffer_out(2) = &HFA
                    buffer_out(3) = &HBE
                    buffer_out(4) = Indirizzo_App
                    buffer_out(5) = &H40
                    k = 6
                Case Else
                    Indirizzo = 23168 + scenario * 64
                    buffer_out(0) = Indirizzo_App
                    buffer_out(1) = &H47
                    buffer_out(2) = &H82
                    buffer_out(3) = &H40
                    k = 4
            End Select
            ' k marks where the address goes, and the block follows two bytes later. Master-Master
            ' uses bytes 6 to 69 for a 70-byte frame, and Master-Nodo uses 8 to 71 for 72 bytes.
            ' Direct uses 6 to 69 plus a checksum at 70, for 71 bytes.
            buffer_out(k) = Indirizzo \ 256
            buffer_out(k + 1) = Indirizzo Mod 256
            ' The master flag selects the block layout, so only Master-Master gets the time, days
            ' and name-first format.
            Prepara_scenario(Tab, scenario, Richiesta = "Master-Master").CopyTo(buffer_out, k + 2)
            porta_rs232.DiscardInBuffer()
            Select Case Richiesta
                Case "Master-Master"
                    porta_rs232.Write(buffer_out, 0, 70)
                    ' AndAlso skips the 71-byte wait entirely when LANx2_CPU is False. When True,
                    ' both replies must arrive before the next slot is sent.
                    If LANx2_CPU AndAlso Not presenza_rs232(71, 2) Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    If Not presenza_rs232(3, 2) Then
                        MessaggioComunicazione("Connessione interrotta! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                Case "Master-Nodo"
                    porta_rs232.Write(buffer_out, 0, 72)
                    If Not presenza_rs232(9, 5) Then
                        MessaggioComunicazione("Il nodo non risponde! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                    If (Var_instring(7) <> &HC8) Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
                Case Else
                    ' k is reused here as the loop counter once the header is built. The XOR
                    ' covers the header, the address and the whole 64-byte block.
                    Checksum = 0
                    For k = 0 To 69
                        Checksum = Checksum Xor buffer_out(k)
                    Next
                    buffer_out(70) = Checksum
                    porta_rs232.Write(buffer_out, 0, 71)
                    If Not presenza_rs232(3, 2) Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True)
                        GoTo Fine_invio
                    End If
            End Select
            ' Progress is slot over 39, so the bar reaches the end on the last slot.
            Aggiorna_Barra(Barra_par, 0, 100, scenario, 39)
        Next

' Reached on cancel, on any failed reply, on error and after all 40 slots. Every earlier slot has
' already been written when a later one fails.
Fine_invio:
        Barra_par.Visible = False
        Label_app_tx_rx.Visible = False
        Label_app_tx_rx.Text = ""
        If porta_rs232.IsOpen Then
            porta_rs232.Close()
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume Fine_invio
    End Sub

    ' One 64-byte slot, all &HFF when the row is missing, "Non in Uso" or of another site.
    ' Master: name 0-15, hour 16, minute 17, days 18 (bit 0 = Set1), actions 20-59, flags 60 (type,
    ' 20 Time on, 40 time set, 80 Web), options 61-63. Node: options 0-2, flags 4 (type, 40 Time,
    ' 80 Web), name 5-20, actions 21-60. Options: 3FFFFF, +400000 password, +800000 badge.
    Private Function Prepara_scenario(ByVal Tab As DataTable, ByVal scenario As Integer, ByVal master As Boolean) As Byte()
        Dim blocco(63) As Byte
        Dim Riga As DataRow
        Dim Tab_InUse As DataTable
        Dim tipo_scenario As Integer
        Dim Tipo_periferica As String
        Dim variabile_long As Long = 4194303
        Dim nome As String
        Dim i As Integer
        Dim nodo As Integer
        Dim periferica As Integer
        ' These defaults are the node layout, with options at bytes 0 to 2. The master branch
        ' moves all three offsets.
        Dim inizio_nome As Integer = 5
        Dim inizio_azioni As Integer = 21
        Dim opzioni As Integer = 0
        For i = 0 To 63
            blocco(i) = &HFF
        Next
        ' With fewer than 40 rows the trailing slots stay all &HFF, so sending them blanks those
        ' slots on the device.
        If scenario > Tab.Rows.Count - 1 Then Return blocco
        Riga = Tab.Rows(scenario)
        tipo_scenario = converti_tipo_azione_scenario_value(Riga.Item("Tipo").ToString)
        ' A type value above 5 or a site other than Master_sede leaves the slot blank.
        If tipo_scenario > 5 Or Val(Riga.Item("Sede").ToString) <> Master_sede Then Return blocco
        If master Then
            inizio_nome = 0
            inizio_azioni = 20
            opzioni = 61
            If Not IsDBNull(Riga.Item("Orario")) Then
                ' Hour and minute, the time-set flag and the Time flag all depend on Orario. On
                ' the master, Time with no Orario adds nothing.
                blocco(16) = Hour(Riga.Item("Orario"))
                blocco(17) = Minute(Riga.Item("Orario"))
                tipo_scenario = tipo_scenario Or &H40
                If Riga.Item("Time").Equals(True) Then tipo_scenario = tipo_scenario Or &H20
            End If
            blocco(18) = 0
            For i = 1 To 7
                ' Set1 to Set7 map to bits 0 to 6, so Set1 and Set3 give 1 + 4 = 5.
                If Riga.Item("Set" & i).Equals(True) Then blocco(18) = blocco(18) Or (1 << (i - 1))
            Next
        ElseIf Riga.Item("Time").Equals(True) Then
            tipo_scenario = tipo_scenario Or &H40
        End If
        If Riga.Item("Web").Equals(True) Then tipo_scenario = tipo_scenario Or &H80
        blocco(If(master, 60, 4)) = tipo_scenario
        If Riga.Item("Password").Equals(True) Then variabile_long = variabile_long Or &H400000
        If Riga.Item("Abilita_Badge").Equals(True) Then variabile_long = variabile_long Or &H800000
        ' The 24-bit options value is written high byte first. Password alone gives &H7FFFFF, that
        ' is 127, 255, 255; password and badge give 255, 255, 255.
        blocco(opzioni) = variabile_long \ 65536
        blocco(opzioni + 1) = (variabile_long \ 256) Mod 256
        blocco(opzioni + 2) = variabile_long Mod 256
        nome = Riga.Item("Descrizione").ToString
        ' Names are cut at 16 characters, and a shorter name leaves &HFF in the remaining
        ' positions.
        For i = 1 To Math.Min(Len(nome), 16)
            blocco(inizio_nome + i - 1) = Asc(Mid(nome, i, 1))
        Next
        Tab_InUse = Elenco_ScenariTableAdapter.GetData_Azioni_Scenario(Riga.Item("ID_Scenari"))
        ' At most 10 actions of 4 bytes each fit in 40 bytes, that is 20 to 59 on the master and
        ' 21 to 60 on a node. Any further actions are dropped.
        For i = 0 To Math.Min(Tab_InUse.Rows.Count, 10) - 1
            nodo = Tab_InUse.Rows(i).Item("Nodo")
            periferica = Tab_InUse.Rows(i).Item("Periferica")
            ' As in Leggi_set_scenari: node FD, or a type from C0 other than FB/FC, is a node type.
            If nodo = &HFD Or Not (periferica = &HFB Or periferica = &HFC Or periferica < &HC0) Then
                Tipo_periferica = converti_tipo_periferica_stringa(periferica - &HC0)
            Else
                Tipo_periferica = PerifericheTableAdapter.Estrai_Tipo(periferica, nodo)
            End If
            blocco(inizio_azioni + i * 4) = nodo
            blocco(inizio_azioni + i * 4 + 1) = periferica
            ' Dato_H and Dato_L are turned into bytes according to the type found above, so the
            ' same text can encode differently for different peripheral types.
            blocco(inizio_azioni + i * 4 + 2) = converti_dato_h_value(Tipo_periferica, Tab_InUse.Rows(i).Item("Dato_H").ToString, Tab_InUse.Rows(i).Item("Dato_L").ToString)
            blocco(inizio_azioni + i * 4 + 3) = converti_dato_l_value(Tipo_periferica, Tab_InUse.Rows(i).Item("Dato_H").ToString, Tab_InUse.Rows(i).Item("Dato_L").ToString)
        Next
        Return blocco
    End Function

End Class
