' Fills the command combo dato_h_rotolo with a fixed list of choices picked by the Col2 text of
' the item selected in periferica_rotolo. Each recognized Col2 code has its own item array built
' on each call; the target combo is cleared, set to manual loading, filled, left with no selection
' and enabled. When nothing is selected, or the code matches no case, both dato_h_rotolo and
' dato_l_rotolo are deselected and disabled. dato_l_rotolo is changed only on those two paths; a
' recognized code leaves it as it was. Any runtime error is shown in a message box.
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Partial Module Modulo


    ''' <summary>
    ''' Reads and changes members of the three combos but never assigns a new control to any
    ''' parameter. It must run after periferica_rotolo has its selection set, because only
    ''' SelectedIndex and SelectedItem.Col2 drive the result.
    ''' </summary>
    Public Sub Prepara_Rotolo_Dato_H(ByRef periferica_rotolo As MTGCComboBox, ByRef dato_h_rotolo As MTGCComboBox, ByRef dato_l_rotolo As MTGCComboBox)
        ' -----------------------------------------------------------------
        ' Prepara Combo Dato_h in riferimento alla Combo Protocollo_Periferica
        ' -----------------------------------------------------------------
        On Error GoTo errAction
        ' VB array bounds are upper indices, so Dati_h_relay1(4) holds five items at 0..4. Each
        ' array filled by a case below has every slot set, so AddRange never receives an empty
        ' entry. A new item must be added with its bound raised by one, or the assignment fails
        ' and control jumps to errAction.
        Dim Dati_h_relay1(4) As MTGCComboBoxItem
        Dim Dati_h_relay2(5) As MTGCComboBoxItem
        Dim Dati_h_rl_rel(5) As MTGCComboBoxItem
        Dim Dati_h_ir(8) As MTGCComboBoxItem
        Dim Dati_h_dimmer(9) As MTGCComboBoxItem
        Dim Dati_h_dimmer_pb(6) As MTGCComboBoxItem
        Dim Dati_h_inter(0) As MTGCComboBoxItem
        Dim Dati_h_inter_4_20(2) As MTGCComboBoxItem
        Dim Dati_h_clima(2) As MTGCComboBoxItem
        Dim Dati_h_grado(8) As MTGCComboBoxItem
        Dim Dati_h_lettore(3) As MTGCComboBoxItem
        Dim Dati_h_lettore_code(0) As MTGCComboBoxItem
        Dim Dati_h_tastiera(3) As MTGCComboBoxItem
        Dim Dati_h_pabx(0) As MTGCComboBoxItem
        Dim Dati_h_akita08(7) As MTGCComboBoxItem
        Dim Dati_h_GSM(0) As MTGCComboBoxItem
        Dim Dati_h_telefono(0) As MTGCComboBoxItem
        Dim Dati_h_gas_gpl(6) As MTGCComboBoxItem
        Dim Dati_h_fprint(6) As MTGCComboBoxItem

        '----------------------
        If periferica_rotolo.SelectedIndex <> -1 Then

            ' Matching is on exact string equality of Col2. For example, Col2 "REL-04" reaches the
            ' REL-02/REL-04/REL-08 case and yields six items, "RL ON" through "SET PULSANTE".
            ' "GSMVOX-U" goes to the single-item relay case, not the GSMVOX case.
            Select Case periferica_rotolo.SelectedItem.Col2

                ' Both codes share one five-item list. An item's position becomes the combo's
                ' SelectedIndex, so inserting an item in the middle of any list shifts the index
                ' of every item after it.
                Case "REL1NODO", "REL2NODO"
                    ' The first column holds the label shown to the user and the third holds a
                    ' short description. Most lists use a single space in the second column; the
                    ' LUX-DIM list uses empty strings.
                    Dati_h_relay1(0) = New MTGCComboBoxItem("RL ON", " ", "chiude il contatto", "")
                    Dati_h_relay1(1) = New MTGCComboBoxItem("RL OFF", " ", "apre il contatto", "")
                    Dati_h_relay1(2) = New MTGCComboBoxItem("RL ON/OFF", " ", "chiude e apre a timer", "")
                    Dati_h_relay1(3) = New MTGCComboBoxItem("RL SWITCH", " ", "commuta il contatto ", "")
                    Dati_h_relay1(4) = New MTGCComboBoxItem("RL NODO-v1", " ", "configura versione Precedente ", "")
                    With dato_h_rotolo
                        ' Clearing first stops the previous device's commands from piling up.
                        ' Without it, switching from REL1NODO to AUT-TAP would leave eleven items
                        ' in the list.
                        .Items.Clear()
                        ' LoadingType is set to Manuale on every path that fills the list, always
                        ' before AddRange.
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_relay1)
                        ' Resetting to -1 means no command is preselected after the list changes,
                        ' so the user has to pick one for the new device.
                        .SelectedIndex = -1
                        ' Re-enabling is needed because a previous call may have disabled the
                        ' combo in the Case Else or no-selection branch.
                        .Enabled = True
                    End With

                ' Six items. Only "BLOCCO PULS" here and in the AUT-PS list differs in position:
                ' index 5 here, index 3 there.
                Case "AUT-TAP" '--->scelta sul rotolo
                    Dati_h_rl_rel(0) = New MTGCComboBoxItem("APRI", " ", "Apertura", "")
                    Dati_h_rl_rel(1) = New MTGCComboBoxItem("CHIUDI", " ", "Chiusura", "")
                    Dati_h_rl_rel(2) = New MTGCComboBoxItem("STOP", " ", "Ferma", "")
                    Dati_h_rl_rel(3) = New MTGCComboBoxItem("APRI PARZIALE", " ", "Apre a tempo", "")
                    Dati_h_rl_rel(4) = New MTGCComboBoxItem("CHIUDI PARZIALE", " ", "Chiude a tempo", "")
                    Dati_h_rl_rel(5) = New MTGCComboBoxItem("BLOCCO PULS", " ", "Pulsanti locali", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_rl_rel)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Uses the Dati_h_tastiera array. "BASCULA" at index 2 takes the place that "STOP"
                ' holds in the AUT-TAP list.
                Case "AUT-PS"
                    Dati_h_tastiera(0) = New MTGCComboBoxItem("APRI", " ", "Apertura", "")
                    Dati_h_tastiera(1) = New MTGCComboBoxItem("CHIUDI", " ", "Chiusura", "")
                    Dati_h_tastiera(2) = New MTGCComboBoxItem("BASCULA", " ", "Basculante", "")
                    Dati_h_tastiera(3) = New MTGCComboBoxItem("BLOCCO PULS", " ", "Pulsante locali", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_tastiera)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Compared with the REL1NODO list, "RL OFF/ON" is inserted at index 3, so "RL
                ' SWITCH" moves from 3 to 4. "SET PULSANTE" takes the last slot instead of "RL
                ' NODO-v1".
                Case "REL-02", "REL-04", "REL-08"
                    Dati_h_relay2(0) = New MTGCComboBoxItem("RL ON", " ", "chiude il contatto", "")
                    Dati_h_relay2(1) = New MTGCComboBoxItem("RL OFF", " ", "apre il contatto", "")
                    Dati_h_relay2(2) = New MTGCComboBoxItem("RL ON/OFF", " ", "chiude e apre a timer", "")
                    Dati_h_relay2(3) = New MTGCComboBoxItem("RL OFF/ON", " ", "apre e chiude a timer", "")
                    Dati_h_relay2(4) = New MTGCComboBoxItem("RL SWITCH", " ", "commuta il contatto ", "")
                    Dati_h_relay2(5) = New MTGCComboBoxItem("SET PULSANTE", " ", "imposta pulsante ", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_relay2)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' The first five labels match the REL-0x list at the same indices. Indices 5 and 6
                ' add the two local-button items.
                Case "LUX-02"
                    Dati_h_dimmer_pb(0) = New MTGCComboBoxItem("RL ON", " ", "chiude il contatto", "")
                    Dati_h_dimmer_pb(1) = New MTGCComboBoxItem("RL OFF", " ", "apre il contatto", "")
                    Dati_h_dimmer_pb(2) = New MTGCComboBoxItem("RL ON/OFF", " ", "chiude e apre a timer", "")
                    Dati_h_dimmer_pb(3) = New MTGCComboBoxItem("RL OFF/ON", " ", "apre e chiude a timer", "")
                    Dati_h_dimmer_pb(4) = New MTGCComboBoxItem("RL SWITCH", " ", "commuta il contatto ", "")
                    Dati_h_dimmer_pb(5) = New MTGCComboBoxItem("BLOCCO PULS", " ", "utilizzo pulsante locale", "")
                    Dati_h_dimmer_pb(6) = New MTGCComboBoxItem("TIMER PULS", " ", "timer su comando locale", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_dimmer_pb)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Nine items. Indices 0 to 2 are relay commands, 3 and 4 set modes, and 5 to 8
                ' send the "AZIONI" groups.
                Case "LUX-IR"
                    Dati_h_ir(0) = New MTGCComboBoxItem("RL ON", " ", "chiude il contatto", "")
                    Dati_h_ir(1) = New MTGCComboBoxItem("RL OFF", " ", "apre il contatto", "")
                    Dati_h_ir(2) = New MTGCComboBoxItem("RL ON/OFF", " ", "chiude il contatto a tempo", "")
                    Dati_h_ir(3) = New MTGCComboBoxItem("SET IR", " ", "set modo IR", "")
                    Dati_h_ir(4) = New MTGCComboBoxItem("SET LUX", " ", "set modo Lux", "")
                    Dati_h_ir(5) = New MTGCComboBoxItem("AZIONI IR", " ", "invia Azioni Sen IR", "")
                    Dati_h_ir(6) = New MTGCComboBoxItem("AZIONI NOTTE", " ", "invia Azioni Crep notte", "")
                    Dati_h_ir(7) = New MTGCComboBoxItem("AZIONI GIORNO", " ", "invia Azioni Crep giorno", "")
                    Dati_h_ir(8) = New MTGCComboBoxItem("AZIONI PULS-NC", " ", "invia Azioni Contatto NC", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_ir)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Ten brightness levels with "OFF" at index 0 and "100%" at index 9. The index is
                ' not proportional to the percentage: index 1 is 15% and index 4 is 50%.
                Case "LUX-DIM"
                    Dati_h_dimmer(0) = New MTGCComboBoxItem("OFF", "", "", "")
                    Dati_h_dimmer(1) = New MTGCComboBoxItem("15%", "", "", "")
                    Dati_h_dimmer(2) = New MTGCComboBoxItem("25%", "", "", "")
                    Dati_h_dimmer(3) = New MTGCComboBoxItem("40%", "", "", "")
                    Dati_h_dimmer(4) = New MTGCComboBoxItem("50%", "", "", "")
                    Dati_h_dimmer(5) = New MTGCComboBoxItem("60%", "", "", "")
                    Dati_h_dimmer(6) = New MTGCComboBoxItem("70%", "", "", "")
                    Dati_h_dimmer(7) = New MTGCComboBoxItem("80%", "", "", "")
                    Dati_h_dimmer(8) = New MTGCComboBoxItem("90%", "", "", "")
                    Dati_h_dimmer(9) = New MTGCComboBoxItem("100%", "", "", "")

                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_dimmer)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Three input modes. "DIGITALE" at index 0 matches the only item of the IN05-TC
                ' list.
                Case "IN-06"
                    Dati_h_inter_4_20(0) = New MTGCComboBoxItem("DIGITALE", " ", "Set modo ING/Digitale", "")
                    Dati_h_inter_4_20(1) = New MTGCComboBoxItem("TEMPERATURA", " ", "Set  modo ING/Temperatura", "")
                    Dati_h_inter_4_20(2) = New MTGCComboBoxItem("TECNICO-4/20", " ", "Set  modo ING/4/20mA", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_inter_4_20)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' IN05-TC gets only the digital mode, so its list has a single entry at index 0.
                Case "IN05-TC"
                    Dati_h_inter(0) = New MTGCComboBoxItem("DIGITALE", " ", "Set modo ING/Digitale", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_inter)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' "MODE" is at index 0 here and in the GRADO list, but "SET TEMP" is at 1 here and
                ' 3 in GRADO, and "FAN" is at 2 here and 1 in GRADO.
                Case "CLIMA-03"
                    Dati_h_clima(0) = New MTGCComboBoxItem("MODE", " ", "Set modo Estate/Inverno", "")
                    Dati_h_clima(1) = New MTGCComboBoxItem("SET TEMP", " ", "Set point temperatura 18°-30°", "")
                    Dati_h_clima(2) = New MTGCComboBoxItem("FAN", " ", "Set FAN attuatore CDZ", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_clima)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Nine entries. The three "SET TEMP-Fn" items share one description, so only their
                ' labels tell them apart.
                Case "GRADO"
                    Dati_h_grado(0) = New MTGCComboBoxItem("MODE", " ", "Set modo Estate/Inverno", "")
                    Dati_h_grado(1) = New MTGCComboBoxItem("FAN", " ", "Set FAN attuatore CDZ", "")
                    Dati_h_grado(2) = New MTGCComboBoxItem("SET ORARIO", " ", "Set ORARIO attuatore CDZ", "")
                    Dati_h_grado(3) = New MTGCComboBoxItem("SET TEMP", " ", "Set point temperatura 18°-30°", "")
                    Dati_h_grado(4) = New MTGCComboBoxItem("SET TEMP-F1", " ", "Set temp OFF/18°-30°", "")
                    Dati_h_grado(5) = New MTGCComboBoxItem("SET TEMP-F2", " ", "Set temp OFF/18°-30°", "")
                    Dati_h_grado(6) = New MTGCComboBoxItem("SET TEMP-F3", " ", "Set temp OFF/18°-30°", "")
                    Dati_h_grado(7) = New MTGCComboBoxItem("TASTI", " ", "Abil/Dis Tasti", "")
                    Dati_h_grado(8) = New MTGCComboBoxItem("TASTO SET-T", " ", "Abil/Dis Set Temp.", "")

                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_grado)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Five codes share a one-item list whose only choice is "PROFILO UTENTE".
                Case "LPE-TAG", "LPI-TAG", "LP-COD", "LET03-TC", "LET06-TC"
                    Dati_h_lettore_code(0) = New MTGCComboBoxItem("PROFILO UTENTE", " ", "associa utente", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_lettore_code)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Keeps "PROFILO UTENTE" at index 0, like the shared reader list, and adds three
                ' beeper items at 1 to 3.
                Case "LP-TAS"
                    Dati_h_lettore(0) = New MTGCComboBoxItem("PROFILO UTENTE", " ", "associa utente", "")
                    Dati_h_lettore(1) = New MTGCComboBoxItem("ON BIP", " ", "bipper acceso", "")
                    Dati_h_lettore(2) = New MTGCComboBoxItem("OFF BIP", " ", "bipper spento", "")
                    Dati_h_lettore(3) = New MTGCComboBoxItem("TIMER BIP", " ", "bipper a tempo", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_lettore)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Uses the Dati_h_gas_gpl array. These seven items are identical, index by index,
                ' to the first seven of the AKITA08 list.
                Case "SIC-ELMO-C"
                    Dati_h_gas_gpl(0) = New MTGCComboBoxItem("INSER. TOTALE", " ", "inserimento totale", "")
                    Dati_h_gas_gpl(1) = New MTGCComboBoxItem("INSER. SETTORE", " ", "inserimento settore scelto", "")
                    Dati_h_gas_gpl(2) = New MTGCComboBoxItem("ABILITA ING.", " ", "abilitazione ingresso scelto", "")
                    Dati_h_gas_gpl(3) = New MTGCComboBoxItem("DISINSER. TOTALE", " ", "disinserimento totale", "")
                    Dati_h_gas_gpl(4) = New MTGCComboBoxItem("DISINSER. SETTORE", " ", "disinserimento settore scelto", "")
                    Dati_h_gas_gpl(5) = New MTGCComboBoxItem("DISABILITA ING.", " ", "disabilitazione ingresso scelto", "")
                    Dati_h_gas_gpl(6) = New MTGCComboBoxItem("PROFILO UTENTE", " ", "Cambia codice dell'utente", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_gas_gpl)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' Adds "INVIA SMS" at index 7 after the seven items shared with SIC-ELMO-C.
                Case "AKITA08"
                    Dati_h_akita08(0) = New MTGCComboBoxItem("INSER. TOTALE", " ", "inserimento totale", "")
                    Dati_h_akita08(1) = New MTGCComboBoxItem("INSER. SETTORE", " ", "inserimento settore scelto", "")
                    Dati_h_akita08(2) = New MTGCComboBoxItem("ABILITA ING.", " ", "abilitazione ingresso scelto", "")
                    Dati_h_akita08(3) = New MTGCComboBoxItem("DISINSER. TOTALE", " ", "disinserimento totale", "")
                    Dati_h_akita08(4) = New MTGCComboBoxItem("DISINSER. SETTORE", " ", "disinserimento settore scelto", "")
                    Dati_h_akita08(5) = New MTGCComboBoxItem("DISABILITA ING.", " ", "disabilitazione ingresso scelto", "")
                    Dati_h_akita08(6) = New MTGCComboBoxItem("PROFILO UTENTE", " ", "Cambia codice dell'utente", "")
                    Dati_h_akita08(7) = New MTGCComboBoxItem("INVIA SMS", " ", "Invia Sms Pred. Lista apparato", "")

                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_akita08)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' All four "-U" codes get the single "RELE ACTIVE" item.
                Case "PABX-U", "GSMVOX-U", "AKITA08-U", "GSM-U"
                    'comando solo conferma relè
                    ' attiva o disattiva relè
                    Dati_h_pabx(0) = New MTGCComboBoxItem("RELE ACTIVE", " ", "Attiva Relè come configurato", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_pabx)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' "INVIA SMS" sits at index 0 here but at index 7 in the AKITA08 list, so the same
                ' label has a different index depending on the device.
                Case "GSMVOX"
                    Dati_h_GSM(0) = New MTGCComboBoxItem("INVIA SMS", " ", "Invia Sms Pred. Lista apparato", "")

                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_GSM)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With


                ' The three enrolment attempts are separate items at indices 2, 3 and 4. "COMP
                ' LEVEL" is at index 6.
                Case "F-PRINT"
                    Dati_h_fprint(0) = New MTGCComboBoxItem("LEGGI USER", " ", "leggi impronta utente", "")
                    Dati_h_fprint(1) = New MTGCComboBoxItem("ELIMINA USER", " ", "elimina impronta utente archivio", "")
                    Dati_h_fprint(2) = New MTGCComboBoxItem("INSERISCI USER 1", " ", "tentativo n.1 inserisci impronta utente", "")
                    Dati_h_fprint(3) = New MTGCComboBoxItem("INSERISCI USER 2", " ", "tentativo n.2 inserisci impronta utente", "")
                    Dati_h_fprint(4) = New MTGCComboBoxItem("INSERISCI USER 3", " ", "tentativo n.3 inserisci impronta utente", "")
                    Dati_h_fprint(5) = New MTGCComboBoxItem("TIMEOUT IMPRONTE", " ", "time out attesa lettura impronta", "")
                    Dati_h_fprint(6) = New MTGCComboBoxItem("COMP LEVEL", " ", "sensibilità lettura impronta 0..9", "")
                    With dato_h_rotolo
                        .Items.Clear()
                        .LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                        .Items.AddRange(Dati_h_fprint)
                        .SelectedIndex = -1
                        .Enabled = True
                    End With

                ' An unrecognized code does not clear dato_h_rotolo. Its old items stay in the
                ' list but are unselected and disabled. The detail combo is reset as well.
                Case Else
                    'campo a vuoto

                    '--> combo dato h
                    With dato_h_rotolo
                        ' Deselecting before disabling leaves no stale command chosen while the
                        ' control is inactive.
                        .SelectedIndex = -1
                        .Enabled = False
                    End With
                    '--> combo dato l
                    With dato_l_rotolo
                        ' dato_l_rotolo is reset here because without a valid command its value no
                        ' longer applies.
                        .SelectedIndex = -1
                        .Enabled = False
                    End With

            End Select
        Else
            '--> combo dato h
            With dato_h_rotolo
                ' With no device selected, both combos are reset exactly as in the unknown-code
                ' branch.
                .SelectedIndex = -1
                .Enabled = False
            End With
            '--> combo dato l
            With dato_l_rotolo
                .SelectedIndex = -1
                .Enabled = False
            End With

        End If
        ' Returning here keeps the normal path from falling through into errAction and showing an
        ' empty error message.
        Exit Sub

' Any runtime error in the body lands here, for example a failed item assignment or a failed Col2
' read. The description is shown and the sub ends. The combo may then be left half-updated, such
' as cleared but not yet refilled.
errAction:
        'gestione errore
        MsgBox(Err.Description)

    End Sub

End Module
