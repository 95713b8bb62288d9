' Keeps the GSM configuration tables in step with this form's controls. Each handler reads the
' state of one or more controls and writes it into row 0 of tabella_setup or tabella_gestori, or
' into a channel row of tabella_OUT. Most handlers then call Salva_Database_setup with a section
' name such as "Audio", "Gestore" or "Azioni". Modifica_Campi_Out is the shared entry point for
' edits to the two output channels and refreshes the sector checkbox captions.
' Modifica_Campi_AzioniPass packs each pass's four sector checkboxes into one bit code. Every
' method sends runtime errors to a label that shows Err.Description in a message box and leaves
' through Fine.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Canale is 1-based, so each index uses Canale - 1. The timer combo and mode checkbox arrays
    ''' hold two entries, so any mode that touches them needs Canale 1 or 2. Any other value raises
    ''' an index error, which goes to Errore. tipo names which field changed, and a tipo that
    ''' matches no Case goes straight to the caption loop.
    ''' </summary>
    Private Sub Modifica_Campi_Out(ByVal Canale As Integer, ByVal tipo As String)
        On Error GoTo Errore

        ' The sizes in these Dim statements do not limit the arrays. Each later array literal
        ' replaces the whole array with one exactly as long as its own list.
        Dim tbox_mex_out(3) As TextBox
        Dim tbox_attiva_sms(3) As TextBox
        Dim cmb_timer(1) As ComboBox

        Dim chk_selezione_ONOF(1) As CheckBox
        Dim cmk_selezione_Temp(1) As CheckBox
        Dim chk_selezione_Impuls(1) As CheckBox
        Dim chk_selezione_squillo(1) As CheckBox

        Dim Chk_uscita1(7) As CheckBox
        Dim chk_uscita2(7) As CheckBox

        cmb_timer = {Timer1, Timer2}
        chk_selezione_ONOF = {ONOF_1, ONOF_2}
        cmk_selezione_Temp = {Temp_1, Temp_2}
        chk_selezione_Impuls = {Impuls_1, Impuls_2}
        chk_selezione_squillo = {Squillo_1, Squillo_2}

        tbox_mex_out = {Testo_OUT_1, Testo_OUT_2, Testo_OUT_3, Testo_Out_4}
        tbox_attiva_sms = {Attiva_Sms1, Attiva_Sms2, Attiva_Sms3, Attiva_Sms4}

        cmb_timer = {Timer1, Timer2}
        chk_selezione_ONOF = {ONOF_1, ONOF_2}
        cmk_selezione_Temp = {Temp_1, Temp_2}
        chk_selezione_Impuls = {Impuls_1, Impuls_2}
        chk_selezione_squillo = {Squillo_1, Squillo_2}
        Chk_uscita1 = {Uscita1_1, Uscita1_2, Uscita1_3, Uscita1_4, Uscita1_5, Uscita1_6, Uscita1_7, Uscita1_8}
        chk_uscita2 = {Uscita2_1, Uscita2_2, Uscita2_3, Uscita2_4, Uscita2_5, Uscita2_6, Uscita2_7, Uscita2_8}

        ' This call is paired with Add_cambio_parametri(False) at the end. On an error the method
        ' resumes at Fine, so the closing call is skipped.
        Remuve_cambio_parametri(False)

        Select Case tipo

            ' Switched mode stores Timer 0, checks only the ON/OFF box, and clears and disables
            ' the timer combo, so that no duration stays visible.
            Case "Commutata"
                tabella_OUT.Rows(Canale - 1)("Uscita_tipo") = "Commutata"
                tabella_OUT.Rows(Canale - 1)("Timer") = 0
                tbox_attiva_sms(Canale - 1).Enabled = True
                chk_selezione_ONOF(Canale - 1).Checked = True
                chk_selezione_Impuls(Canale - 1).Checked = False
                cmk_selezione_Temp(Canale - 1).Checked = False
                ' Every mode branch unchecks Stato_Set_ripeti_rel2 whichever channel is edited, so
                ' choosing a mode cancels the "follow sectors" setting.
                Stato_Set_ripeti_rel2.Checked = False
                cmb_timer(Canale - 1).Enabled = False
                cmb_timer(Canale - 1).SelectedIndex = -1
                cmb_timer(Canale - 1).Text = ""

            ' Pulse mode follows the same pattern as switched mode, but stores Timer 1.
            Case "Impulsivo"
                tabella_OUT.Rows(Canale - 1)("Uscita_tipo") = "Impulsivo"
                tabella_OUT.Rows(Canale - 1)("Timer") = 1
                tbox_attiva_sms(Canale - 1).Enabled = True
                chk_selezione_ONOF(Canale - 1).Checked = False
                chk_selezione_Impuls(Canale - 1).Checked = True
                cmk_selezione_Temp(Canale - 1).Checked = False
                Stato_Set_ripeti_rel2.Checked = False
                cmb_timer(Canale - 1).Enabled = False
                cmb_timer(Canale - 1).SelectedIndex = -1
                cmb_timer(Canale - 1).Text = ""

            Case "Timer"
                tabella_OUT.Rows(Canale - 1)("Uscita_tipo") = "Timer"
                ' A stored 5 is the value "Valore-Timer" gives for index 0 ("00:05"), which keeps
                ' the table consistent with the selection made below.
                tabella_OUT.Rows(Canale - 1)("Timer") = 5
                tbox_attiva_sms(Canale - 1).Enabled = True
                chk_selezione_ONOF(Canale - 1).Checked = False
                chk_selezione_Impuls(Canale - 1).Checked = False
                cmk_selezione_Temp(Canale - 1).Checked = True
                Stato_Set_ripeti_rel2.Checked = False
                cmb_timer(Canale - 1).Enabled = True
                ' Items(n) = replaces existing entries in place, so the combo must already hold at
                ' least 18 items. If it holds fewer, the assignment throws and the method exits
                ' through Errore. The list is rewritten on each switch to timer mode.
                cmb_timer(Canale - 1).SelectedIndex = 0
                ' Each caption's stored value is its first field times 60 plus its second field.
                ' For example, "01:15" maps to 75 and "04:00" maps to 240 in the "Valore-Timer"
                ' branch.
                cmb_timer(Canale - 1).Items(0) = "00:05"
                cmb_timer(Canale - 1).Items(1) = "00:10"
                cmb_timer(Canale - 1).Items(2) = "00:15"
                cmb_timer(Canale - 1).Items(3) = "00:20"
                cmb_timer(Canale - 1).Items(4) = "00:25"
                cmb_timer(Canale - 1).Items(5) = "00:30"
                cmb_timer(Canale - 1).Items(6) = "00:45"
                cmb_timer(Canale - 1).Items(7) = "01:00"
                cmb_timer(Canale - 1).Items(8) = "01:15"
                cmb_timer(Canale - 1).Items(9) = "01:30"
                cmb_timer(Canale - 1).Items(10) = "01:45"
                cmb_timer(Canale - 1).Items(11) = "02:00"
                cmb_timer(Canale - 1).Items(12) = "02:15"
                cmb_timer(Canale - 1).Items(13) = "02:30"
                cmb_timer(Canale - 1).Items(14) = "02:45"
                cmb_timer(Canale - 1).Items(15) = "03:00"
                cmb_timer(Canale - 1).Items(16) = "03:30"
                cmb_timer(Canale - 1).Items(17) = "04:00"

            Case "Squillo"
                ' The ring flag is stored for the channel being edited. The test below always
                ' reads the second channel's ring checkbox, whatever Canale is. When that box is
                ' checked, Stato_Set_ripeti_rel2 is cleared and locked; otherwise it is cleared
                ' and left editable.
                tabella_OUT.Rows(Canale - 1)("Tipo_Id_chiamata") = chk_selezione_squillo(Canale - 1).Checked
                If chk_selezione_squillo(1).Checked Then
                    Stato_Set_ripeti_rel2.Checked = False
                    Stato_Set_ripeti_rel2.Enabled = False
                Else
                    Stato_Set_ripeti_rel2.Checked = False
                    Stato_Set_ripeti_rel2.Enabled = True
                End If

            Case "Nome"
                ' Only the table value changes here. The loop after the Select copies this same
                ' text into the sector checkbox captions.
                tabella_OUT.Rows(Canale - 1)("Nome_Uscita") = tbox_mex_out(Canale - 1).Text

            Case "Sms-Comando"
                ' As with "Squillo", the enable test reads the second channel's command text,
                ' whatever Canale is. Any non-empty text clears and locks Stato_Set_ripeti_rel2.
                tabella_OUT.Rows(Canale - 1)("Mex_comando") = tbox_attiva_sms(Canale - 1).Text
                If Len(tbox_attiva_sms(1).Text) > 0 Then
                    Stato_Set_ripeti_rel2.Checked = False
                    Stato_Set_ripeti_rel2.Enabled = False
                Else
                    Stato_Set_ripeti_rel2.Checked = False
                    Stato_Set_ripeti_rel2.Enabled = True
                End If

            Case "Valore-Timer"
                ' Index maps to the stored Timer value: 0 through 5 give 5 to 30 in steps of 5, 6
                ' through 15 give 45 to 180 in steps of 15, and 16 and 17 give 210 and 240. For
                ' example, index 9 ("01:30") stores 90. An index of -1 or above 17 matches no
                ' Case, so Timer keeps its previous value.
                Select Case cmb_timer(Canale - 1).SelectedIndex
                    Case 0
                        tabella_OUT.Rows(Canale - 1)("Timer") = 5
                    Case 1
                        tabella_OUT.Rows(Canale - 1)("Timer") = 10
                    Case 2
                        tabella_OUT.Rows(Canale - 1)("Timer") = 15
                    Case 3
                        tabella_OUT.Rows(Canale - 1)("Timer") = 20
                    Case 4
                        tabella_OUT.Rows(Canale - 1)("Timer") = 25
                    Case 5
                        tabella_OUT.Rows(Canale - 1)("Timer") = 30
                    Case 6
                        tabella_OUT.Rows(Canale - 1)("Timer") = 45
                    Case 7
                        tabella_OUT.Rows(Canale - 1)("Timer") = 60
                    Case 8
                        tabella_OUT.Rows(Canale - 1)("Timer") = 75
                    Case 9
                        tabella_OUT.Rows(Canale - 1)("Timer") = 90
                    Case 10
                        tabella_OUT.Rows(Canale - 1)("Timer") = 105
                    Case 11
                        tabella_OUT.Rows(Canale - 1)("Timer") = 120
                    Case 12
                        tabella_OUT.Rows(Canale - 1)("Timer") = 135
                    Case 13
                        tabella_OUT.Rows(Canale - 1)("Timer") = 150
                    Case 14
                        tabella_OUT.Rows(Canale - 1)("Timer") = 165
                    Case 15
                        tabella_OUT.Rows(Canale - 1)("Timer") = 180
                    Case 16
                        tabella_OUT.Rows(Canale - 1)("Timer") = 210
                    Case 17
                        tabella_OUT.Rows(Canale - 1)("Timer") = 240
                End Select

            Case "Settori"

                ' Both outcomes below start from a blank channel: the SMS command text is emptied,
                ' and the ring and mode boxes and the timer selection are cleared.
                tbox_attiva_sms(Canale - 1).Text = ""
                chk_selezione_squillo(Canale - 1).Checked = False
                chk_selezione_ONOF(Canale - 1).Checked = False
                chk_selezione_Impuls(Canale - 1).Checked = False
                cmk_selezione_Temp(Canale - 1).Checked = False
                cmb_timer(Canale - 1).SelectedIndex = -1
                cmb_timer(Canale - 1).Text = ""

                ' When Stato_Set_ripeti_rel2 is checked, the channel becomes "Settori" with Timer
                ' 250, and its own controls and the eight second-channel sector boxes are locked.
                If Stato_Set_ripeti_rel2.Checked Then
                    tabella_OUT.Rows(Canale - 1)("Uscita_tipo") = "Settori"
                    tabella_OUT.Rows(Canale - 1)("Timer") = 250
                    tbox_attiva_sms(Canale - 1).Enabled = False

                    chk_selezione_squillo(Canale - 1).Enabled = False
                    chk_selezione_ONOF(Canale - 1).Enabled = False
                    chk_selezione_Impuls(Canale - 1).Enabled = False
                    cmk_selezione_Temp(Canale - 1).Enabled = False
                    ' The timer combo is disabled here, but the unchecked branch below does not
                    ' touch its Enabled state.
                    cmb_timer(Canale - 1).Enabled = False
                    For j As Integer = 0 To 7
                        chk_uscita2(j).Checked = False
                        chk_uscita2(j).Enabled = False
                    Next

                Else
                    ' Unchecking resets the type to an empty string with Timer 0 and unlocks the
                    ' mode controls. Both branches leave the second-channel sector boxes unchecked
                    ' and disabled. The caption loop below enables them again when Canale is 2.
                    tabella_OUT.Rows(Canale - 1)("Uscita_tipo") = ""
                    tabella_OUT.Rows(Canale - 1)("Timer") = 0
                    tbox_attiva_sms(Canale - 1).Enabled = True

                    chk_selezione_squillo(Canale - 1).Enabled = True
                    chk_selezione_ONOF(Canale - 1).Enabled = True
                    chk_selezione_Impuls(Canale - 1).Enabled = True
                    cmk_selezione_Temp(Canale - 1).Enabled = True

                    For j As Integer = 0 To 7
                        chk_uscita2(j).Checked = False
                        chk_uscita2(j).Enabled = False
                    Next
                End If

        End Select

        'ricopiatura label settore
        For i As Integer = 0 To 7


            ' This loop runs for every tipo, not only "Nome". For channel 1, all eight Chk_uscita1
            ' captions take channel 1's name text.
            If Canale = 1 Then
                Chk_uscita1(i).Text = tbox_mex_out(Canale - 1).Text
            End If

            If Canale = 2 Then
                ' For channel 2, a checked Stato_Set_ripeti_rel2 gives the boxes a fixed caption
                ' and disables them. Otherwise the boxes are enabled and given channel 2's name
                ' text, which undoes the disabling done in the "Settori" branch.
                If Stato_Set_ripeti_rel2.Checked Then

                    chk_uscita2(i).Text = "Segue Settori S1-S2-S3-S4"
                    chk_uscita2(i).Enabled = False
                Else
                    chk_uscita2(i).Enabled = True
                    chk_uscita2(i).Text = tbox_mex_out(Canale - 1).Text

                End If
            End If

        Next
        Add_cambio_parametri(False)

Fine:
        Exit Sub
Errore:
        ' The message shows Err.Description. Resume Fine clears the error and exits, so the caller
        ' never sees an exception.
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    ''' <summary>
    ''' Each pass gets its own code. The flags are S1 = &amp;H4, S2 = &amp;H8, S3 = &amp;H10 and S4
    ''' = &amp;H20, and the two lowest bits are never set here. For example, S1 and S3 checked give
    ''' 4 Or 16 = 20 (&amp;H14), and no boxes checked gives 0. Each sector label is reset to green
    ''' first, then turned red if its box is checked.
    ''' </summary>
    Private Sub Modifica_Campi_AzioniPass()
        On Error GoTo Errore
        Dim CodAz As Integer

        ' The declared size of 5 is discarded, because each literal below leaves a four-element
        ' array indexed 0 to 3, one per sector.
        Dim Chk_Sett_Pass1(5) As CheckBox
        Dim Chk_Sett_Pass2(5) As CheckBox
        Dim Chk_Sett_Pass3(5) As CheckBox
        Dim Chk_Sett_Pass4(5) As CheckBox

        Chk_Sett_Pass1 = {Pass1_S1, Pass1_S2, Pass1_S3, Pass1_S4}
        Chk_Sett_Pass2 = {Pass2_S1, Pass2_S2, Pass2_S3, Pass2_S4}
        Chk_Sett_Pass3 = {Pass3_S1, Pass3_S2, Pass3_S3, Pass3_S4}
        Chk_Sett_Pass4 = {Pass4_S1, Pass4_S2, Pass4_S3, Pass4_S4}

        CodAz = 0
        Label_S1_1.ForeColor = Color.Green
        Label_S2_1.ForeColor = Color.Green
        Label_S3_1.ForeColor = Color.Green
        Label_S4_1.ForeColor = Color.Green
        If Chk_Sett_Pass1(0).Checked Then
            CodAz = CodAz Or &H4
            Label_S1_1.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass1(1).Checked Then
            CodAz = CodAz Or &H8
            Label_S2_1.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass1(2).Checked Then
            CodAz = CodAz Or &H10
            Label_S3_1.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass1(3).Checked Then
            CodAz = CodAz Or &H20
            Label_S4_1.ForeColor = Color.Red
        End If
        ' Each pass's code goes to its own column of the single setup row. Pass 1 writes
        ' Azione_CodPass1, and passes 2 to 4 follow the same pattern below.
        tabella_setup.Rows(0)("Azione_CodPass1") = CodAz

        CodAz = 0
        Label_S1_2.ForeColor = Color.Green
        Label_S2_2.ForeColor = Color.Green
        Label_S3_2.ForeColor = Color.Green
        Label_S4_2.ForeColor = Color.Green
        If Chk_Sett_Pass2(0).Checked Then
            CodAz = CodAz Or &H4
            Label_S1_2.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass2(1).Checked Then
            CodAz = CodAz Or &H8
            Label_S2_2.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass2(2).Checked Then
            CodAz = CodAz Or &H10
            Label_S3_2.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass2(3).Checked Then
            CodAz = CodAz Or &H20
            Label_S4_2.ForeColor = Color.Red
        End If
        tabella_setup.Rows(0)("Azione_CodPass2") = CodAz

        CodAz = 0
        Label_S1_3.ForeColor = Color.Green
        Label_S2_3.ForeColor = Color.Green
        Label_S3_3.ForeColor = Color.Green
        Label_S4_3.ForeColor = Color.Green
        If Chk_Sett_Pass3(0).Checked Then
            CodAz = CodAz Or &H4
            Label_S1_3.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass3(1).Checked Then
            CodAz = CodAz Or &H8
            Label_S2_3.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass3(2).Checked Then
            CodAz = CodAz Or &H10
            Label_S3_3.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass3(3).Checked Then
            CodAz = CodAz Or &H20
            Label_S4_3.ForeColor = Color.Red
        End If
        tabella_setup.Rows(0)("Azione_CodPass3") = CodAz

        CodAz = 0
        Label_S1_4.ForeColor = Color.Green
        Label_S2_4.ForeColor = Color.Green
        Label_S3_4.ForeColor = Color.Green
        Label_S4_4.ForeColor = Color.Green
        If Chk_Sett_Pass4(0).Checked Then
            CodAz = CodAz Or &H4
            Label_S1_4.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass4(1).Checked Then
            CodAz = CodAz Or &H8
            Label_S2_4.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass4(2).Checked Then
            CodAz = CodAz Or &H10
            Label_S3_4.ForeColor = Color.Red
        End If
        If Chk_Sett_Pass4(3).Checked Then
            CodAz = CodAz Or &H20
            Label_S4_4.ForeColor = Color.Red
        End If
        tabella_setup.Rows(0)("Azione_CodPass4") = CodAz

        ' Unlike the other handlers in this file, this one sets modifica_setup to False before
        ' saving the "Azioni" section.
        modifica_setup = False
        Salva_Database_setup("Azioni")

Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    Private Sub Tempo_uscita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Tempo_uscita.SelectedIndexChanged
        On Error GoTo Errore

        ' The selected item is shown as-is, but Val stores only its leading numeric part, and text
        ' with no leading number stores 0.
        Text_Tempo_uscita.Text = Tempo_uscita.SelectedItem
        ' Tempo_uscita_settori is saved under the "Audio" section, just like the two audio
        ' handlers that follow.
        tabella_setup.Rows(0)("Tempo_uscita_settori") = Val(Tempo_uscita.SelectedItem)
        modifica_setup = True
        Salva_Database_setup("Audio")
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Durata_mex_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Durata_mex.SelectedIndexChanged
        On Error GoTo Errore

        Text_durata_mex.Text = Durata_mex.SelectedItem
        ' This handler follows the same pattern as Tempo_uscita: it displays the item, stores the
        ' Val() number and saves the "Audio" section.
        tabella_setup.Rows(0)("Gsm_durata_mex_audio") = Val(Durata_mex.SelectedItem)
        modifica_setup = True
        Salva_Database_setup("Audio")
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Ciclo_mex_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Ciclo_mex.SelectedIndexChanged
        On Error GoTo Errore

        Text_ciclo_mex.Text = Ciclo_mex.SelectedItem
        ' This handler uses the same display, Val() and save sequence for the number of call
        ' cycles.
        tabella_setup.Rows(0)("Gsm_cicli_chiamata_audio") = Val(Ciclo_mex.SelectedItem)
        modifica_setup = True
        Salva_Database_setup("Audio")
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    ''' <summary>
    ''' Every provider field is blanked and its colour reset before loading, so values from the
    ''' previous provider never remain. SelectedItem is read late-bound through Col1 (name) and Col2
    ''' (id).
    ''' </summary>
    Private Sub Ricerca_Gestore_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Ricerca_Gestore.SelectedIndexChanged
        On Error GoTo Errore
        Dim gestore_vocale As DataTable
        Gestore.Text = ""
        Numero_admin.Text = ""
        Text_Numerocredi.Text = ""
        Text_mex_cred.Text = ""
        Text_mex_gest1.Text = ""
        Text_mex_gest2.Text = ""
        Text_mex_gest3.Text = ""
        Text_Apn.Text = ""
        Text_Apn_user.Text = ""
        Text_Apn_pass.Text = ""
        GroupBox_gestori.Text = "Gestori"

        Gestore.BackColor = Color.Beige
        Numero_admin.BackColor = Color.Beige

        Text_Numerocredi.BackColor = Color.White
        Text_mex_cred.BackColor = Color.White
        Text_mex_gest1.BackColor = Color.White
        Text_mex_gest2.BackColor = Color.White
        Text_mex_gest3.BackColor = Color.White

        Text_Apn.BackColor = Color.LightGray
        Text_Apn_user.BackColor = Color.LightGray
        Text_Apn_pass.BackColor = Color.LightGray

        ' The "Nessun Gest" entry stores provider 1 and loads no details.
        If Ricerca_Gestore.SelectedItem.Col1 = "Nessun Gest" Then
            tabella_setup.Rows(0)("Gestore") = 1
            Gestore.Text = Ricerca_Gestore.SelectedItem.Col1
        Else


            tabella_setup.Rows(0)("Gestore") = Ricerca_Gestore.SelectedItem.Col2
            ' The provider's details are fetched by CInt(Col2). If the query returns no rows,
            ' Rows(0) throws, the method exits through Errore and the save below is skipped.
            gestore_vocale = Gsm_GestoriTableAdapter.Gestori_SelGetDataBy(CInt(Ricerca_Gestore.SelectedItem.Col2))
            Gestore.Text = Ricerca_Gestore.SelectedItem.Col1

            ' Each column is copied only when it is not DBNull. Converting DBNull to String
            ' throws, which would abort the whole load. A null column leaves its box blank, as
            ' cleared above.
            If Not IsDBNull(gestore_vocale.Rows(0)("Numero_Amministratore")) Then
                Numero_admin.Text = gestore_vocale.Rows(0)("Numero_Amministratore")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Numero_ric_credito")) Then
                Text_Numerocredi.Text = gestore_vocale.Rows(0)("Numero_ric_credito")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Mex_richiesta_credito")) Then
                Text_mex_cred.Text = gestore_vocale.Rows(0)("Mex_richiesta_credito")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Numero_centro_mes1")) Then
                Text_mex_gest1.Text = gestore_vocale.Rows(0)("Numero_centro_mes1")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Numero_centro_mes2")) Then
                Text_mex_gest2.Text = gestore_vocale.Rows(0)("Numero_centro_mes2")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Numero_centro_mes3")) Then
                Text_mex_gest3.Text = gestore_vocale.Rows(0)("Numero_centro_mes3")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Apn")) Then
                Text_Apn.Text = gestore_vocale.Rows(0)("Apn")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Apn_User")) Then
                Text_Apn_user.Text = gestore_vocale.Rows(0)("Apn_User")
            End If
            If Not IsDBNull(gestore_vocale.Rows(0)("Apn_Pass")) Then
                Text_Apn_pass.Text = gestore_vocale.Rows(0)("Apn_Pass")
            End If
        End If

        modifica_setup = True
        ' The provider choice is saved under the "Gestore" section after the text boxes have been
        ' refreshed.
        Salva_Database_setup("Gestore")
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    Private Sub Ricerca_Numero_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Ricerca_Numero.SelectedIndexChanged
        On Error GoTo Errore

        ' The handler acts only once a provider name is shown in Gestore, which Ricerca_Gestore
        ' fills. Otherwise the selection is ignored and nothing is saved.
        If Len(Gestore.Text) > 0 Then
            If Ricerca_Numero.SelectedItem.Col1 = "Nessun Numero" Then
                ' "Nessun Numero" writes DBNull rather than an empty string. This number goes into
                ' tabella_gestori, not tabella_setup.
                tabella_gestori.Rows(0)("Numero_Amministratore") = DBNull.Value
                Numero_admin.Text = ""
            Else
                tabella_gestori.Rows(0)("Numero_Amministratore") = Ricerca_Numero.SelectedItem.Col1
                Numero_admin.Text = Ricerca_Numero.SelectedItem.Col1
            End If
            Numero_admin.BackColor = Color.Beige
            modifica_setup = True
            Salva_Database_setup("Amministratore")
        End If
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    Private Sub IP_Port_Press(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles IP_Port.KeyPress
        On Error GoTo Errore
        Dim Cod_ascii As Short
        ' Character codes 48 to 57 (digits) pass through unchanged, and so do codes 8 and 24.
        Cod_ascii = Asc(e.KeyChar)
        If Cod_ascii < 48 Or Cod_ascii > 57 Then
            If Not Cod_ascii = 24 And Not Cod_ascii = 8 Then
                ' Any other key is replaced with character code 0, and a three-second message is
                ' shown.
                Cod_ascii = 0
                MessaggioComunicazione("Inserire nel campo Porta Lan solo carattari numerici!", True, True, 3000)
            End If
        End If
        ' Writing the code back into e.KeyChar is what applies the filter: allowed keys are
        ' written back as typed, and rejected ones as code 0.
        e.KeyChar = Chr(Cod_ascii)
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    Private Sub Pin_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Pin.KeyPress
        On Error GoTo Errore
        Dim Cod_ascii As Short
        ' This uses the same digit filter as IP_Port_Press, with a message naming the password
        ' field.
        Cod_ascii = Asc(e.KeyChar)
        If Cod_ascii < 48 Or Cod_ascii > 57 Then
            If Not Cod_ascii = 24 And Not Cod_ascii = 8 Then
                Cod_ascii = 0
                MessaggioComunicazione("Inserire nel campo Password solo carattari numerici!", True, True, 3000)
            End If
        End If
        e.KeyChar = Chr(Cod_ascii)
Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

End Class
