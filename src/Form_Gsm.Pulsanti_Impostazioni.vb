Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like every button handler in this group, a click is ignored while IniziotimeOut_Com is True;
    ''' otherwise the command text goes to Verifica_Connessione with both numeric arguments at 0.
    ''' </summary>
    Private Sub Button_Leggi_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Leggi_ID.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "ID-APP-LEGGI", 0, 0)
    End Sub

    Private Sub Button_scrivi_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_scrivi_ID.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "ID-APP-SCRIVI", 0, 0)
    End Sub

    Private Sub Button_Leggi_Serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Leggi_Serial.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "SERIAL-LEGGI", 0, 0)
    End Sub

    Private Sub Button_Scrivi_serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Scrivi_serial.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "SERIAL-SCRIVI", 0, 0)
    End Sub

    Private Sub Button_verifica_blu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_verifica_blu.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "Verifica-NomeBT", 0, 0)
    End Sub

    Private Sub Button_associa_blu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_associa_blu.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "Associa-NomeBT", 0, 0)
    End Sub

    Private Sub Button_Utenti_rx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Utenti_rx.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "Leggi-Utenti/Tutti", 0, 0)
    End Sub

    Private Sub Button_invio_utenti_tutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_invio_utenti_tutti.Click
        If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "Scrivi-Utenti/Tutti", 0, 0)
    End Sub

    Private Sub Button_invio_utenti_sel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_invio_utenti_sel.Click
        ' Sends the users from the lowest to the highest Interno_Gsm of the selected rows.
        Dim interni = Data_Utenti.SelectedCells.Cast(Of DataGridViewCell).Select(Function(c) c.OwningRow.Cells("Interno_Gsm").Value).Where(Function(v) v IsNot Nothing AndAlso Not IsDBNull(v)).Select(Function(v) CInt(v)).ToList()
        ' The Count check keeps Min and Max off an empty list, which would throw. Only the two
        ' ends of the range are passed, so selecting rows with Interno_Gsm 3 and 7 gives the range
        ' 3 to 7. Several selected cells in one row give the same value repeatedly, which does not
        ' change Min or Max.
        If IniziotimeOut_Com = False And interni.Count > 0 Then Verifica_Connessione("Gsm", "Scrivi-Utenti/Sel", interni.Min, interni.Max)
    End Sub

    Private Sub Button_ora_day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ora_day.Click
        ' The PC clock, ready for Orario_gsm_modifica; the week list starts at Monday.
        Ora_gsm.Text = TimeOfDay
        Data_gsm.Text = Date.Today
        ' Weekday returns 1 for Sunday through 7 for Saturday. Monday gives (2 + 5) Mod 7 = 0 and
        ' Sunday gives (1 + 5) Mod 7 = 6, so Monday maps to index 0 and Sunday to index 6.
        Scegli_settimana.SelectedIndex = (Weekday(Today) + 5) Mod 7
    End Sub

    Private Sub Button_salva_rete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_salva_rete.Click
        Salva_Database_setup("Rete")
    End Sub

    Private Sub Button_esci_proget_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_esci_proget.Click
        Panel_Progetto.Visible = False
    End Sub

    ''' <summary>
    ''' Array.IndexOf returns 0 to 3 for the four pictures, so adding 1 gives sectors 1 to 4. For
    ''' example, Picture_profilo_S3 gives 3.
    ''' </summary>
    Private Sub Picture_profilo_S_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture_profilo_S1.Click, Picture_profilo_S2.Click, Picture_profilo_S3.Click, Picture_profilo_S4.Click
        ' The profile chosen next in Orario_accessi_set goes to this sector.
        button_val_sett = Array.IndexOf(New PictureBox() {Picture_profilo_S1, Picture_profilo_S2, Picture_profilo_S3, Picture_profilo_S4}, sender) + 1
        ' Resetting the selection to -1 means that picking the same profile as before still
        ' changes the index.
        Orario_accessi_set.SelectedIndex = -1
    End Sub

    Private Sub Button_RS232_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RS232.Click
        ' Terminal mode on and off; off as on a tab change.
        If Button_RS232.BackColor = Color.Red Then
            ' A red button marks terminal mode. Leaving it reuses the tab-change handler, so both
            ' ways out follow the same path.
            Movimenti_SelectedIndexChanged(sender, e)
        ElseIf IniziotimeOut_Com = False Then
            ' The empty command runs only the connection step. The code then reads Serial_temp(0)
            ' and stati_off_line to decide whether the terminal may open.
            Verifica_Connessione("Gsm", "", 0, 0)
            ' Over a TCP connection, terminal mode is refused and only the message is shown.
            If Serial_temp(0) = "TCP" Then
                MessaggioComunicazione("Operazione non Consentita da remoto !!!! ", True, True, 2000)
            ElseIf stati_off_line = False Then
                rx_terminale = True
                Open_Finestra_Button_RS232()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each key is written as soon as it is typed, and only while terminal mode is active. In any
    ''' other state, keystrokes are not sent to the port.
    ''' </summary>
    Private Sub Terminale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Terminale.KeyPress
        ' Typed characters go to the module as they are; a CR ends the command.
        If Button_RS232.BackColor = Color.Red Then porta_rs232.Write(e.KeyChar)
    End Sub

    Private Sub Timer_out_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_out1.Tick, Timer_out2.Tick
        ' End of a timed output activation.
        sender.Enabled = False
        ' Any sender that is not Timer_out1 is treated as Timer_out2, which matches the two timers
        ' listed in Handles.
        If sender Is Timer_out1 Then Attiva_Uscita_1.BackColor = Color.Gray Else Attiva_Uscita_2.BackColor = Color.Gray
    End Sub

End Class
