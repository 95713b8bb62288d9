' Fills the low-data combo of a roll entry with the values that fit the command picked in the
' high-data combo, and for some commands also the peripheral picked in the peripheral combo.
' Prepara_Rotolo_Dato_L compares the first column of the selected high-data item with fixed
' command strings, and in several branches the second column of the selected peripheral item. It
' then builds an MTGCComboBoxItem array and swaps it in as the low combo's item list. The three
' combos are the only shared state: the first two are only read, and the third is rewritten. A
' branch that loads a list leaves the low combo enabled with no selection. A missing selection or
' an unknown command leaves it disabled.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Math
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System.Convert

Partial Module Modulo

    ''' <summary>
    ''' The combos are passed ByRef, but the body only sets their properties and never assigns new
    ''' controls to the parameters. As a result, every change lands on the caller's own low-data
    ''' combo.
    ''' </summary>
    Public Sub Prepara_Rotolo_Dato_L(ByRef periferica_rotolo As MTGCComboBox, ByRef dato_h_rotolo As MTGCComboBox, _
                                    ByRef dato_l_rotolo As MTGCComboBox, ByVal Periferica_Modulo As DataTable)
        ' Any runtime error jumps to gestione_errore, where the error text is shown in a message
        ' box and the routine leaves through Uscita. This covers, for example, a selected item
        ' without a Col1 or Col2 member. The low combo may then be left partly updated.
        On Error GoTo gestione_errore
Inizio:
        ' Both upstream combos must have a selection, because the branches below read SelectedItem
        ' on each of them. If either index is -1, control goes to the Else branch, which disables
        ' the low combo.
        If periferica_rotolo.SelectedIndex <> -1 And dato_h_rotolo.SelectedIndex <> -1 Then
            Dim i As Integer
            ' Matching uses the exact Col1 text, so a command string that differs even by a space
            ' or a dot falls through to Case Else and disables the low combo.
            Select Case dato_h_rotolo.SelectedItem.Col1

                Case "RL NODO-v1"

                    ' Only two peripheral codes are handled here. With any other peripheral, no
                    ' Case matches, and the low combo keeps whatever items and enabled state it
                    ' already had.
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "REL1NODO"
                            ' The array is declared with upper bound 3, so it holds four items,
                            ' indexes 0 to 3. The third constructor argument carries a readable
                            ' description of each relay action.
                            Dim v_dato_l(3) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("RL1-IMPULS.", " ", "attiva il relè n.1 in modo impulsivo")
                            v_dato_l(1) = New MTGCComboBoxItem("RL1-SWITCH", " ", "commuta il relè n.1 dallo stato in cui si trova")
                            v_dato_l(2) = New MTGCComboBoxItem("RL1-ON", " ", "il contatto del relè n.1 rimane chiuso")
                            v_dato_l(3) = New MTGCComboBoxItem("RL1-OFF", " ", "il contatto del relè n.1 rimane aperto")
                            ' Clearing first makes AddRange replace the old list instead of
                            ' appending to it. Without it, switching commands would stack lists
                            ' from earlier choices.
                            dato_l_rotolo.Items.Clear()
                            ' Every loading block switches the combo to its manual loading mode
                            ' before AddRange, so the array is used as the item source.
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            ' Resetting to -1 means no value from the new list is preselected, and
                            ' the user has to choose one explicitly.
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True

                        Case "REL2NODO"
                            Dim v_dato_l(3) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("RL2-IMPULS.", " ", "attiva il relè n.2 in modo impulsivo")
                            v_dato_l(1) = New MTGCComboBoxItem("RL2-SWITCH", " ", "commuta il relè n.2 dallo stato in cui si trova")
                            v_dato_l(2) = New MTGCComboBoxItem("RL2-ON", " ", "il contatto del relè n.2 rimane chiuso")
                            v_dato_l(3) = New MTGCComboBoxItem("RL2-OFF", " ", "il contatto del relè n.2 rimane aperto")
                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Both switching directions share one list of durations. Col1 holds an mm:ss text
                ' and Col2 holds a readable length, for example "01:15" paired with "1m + 15s".
                Case "RL ON/OFF", "RL OFF/ON"
                    ' The upper bound is 21, so there are 22 entries. They run from the impulse
                    ' entry through 5-second steps up to 00:30, 10-second steps to 01:00, then
                    ' 15-second steps up to 04:00.
                    Dim v_dato_l(21) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("IMP.", "1s", "")
                    v_dato_l(1) = New MTGCComboBoxItem("00:05", "5s", "")
                    v_dato_l(2) = New MTGCComboBoxItem("00:10", "10s", "")
                    v_dato_l(3) = New MTGCComboBoxItem("00:15", "15s", "")
                    v_dato_l(4) = New MTGCComboBoxItem("00:20", "20s", "")
                    v_dato_l(5) = New MTGCComboBoxItem("00:25", "25s", "")
                    v_dato_l(6) = New MTGCComboBoxItem("00:30", "30s", "")
                    v_dato_l(7) = New MTGCComboBoxItem("00:40", "40s", "")
                    v_dato_l(8) = New MTGCComboBoxItem("00:50", "50s", "")
                    v_dato_l(9) = New MTGCComboBoxItem("01:00", "1m", "")
                    v_dato_l(10) = New MTGCComboBoxItem("01:15", "1m + 15s", "")
                    v_dato_l(11) = New MTGCComboBoxItem("01:30", "1m + 30s", "")
                    v_dato_l(12) = New MTGCComboBoxItem("01:45", "1m + 45s", "")
                    v_dato_l(13) = New MTGCComboBoxItem("02:00", "2m", "")
                    v_dato_l(14) = New MTGCComboBoxItem("02:15", "2m + 15s", "")
                    v_dato_l(15) = New MTGCComboBoxItem("02:30", "2m + 30s", "")
                    v_dato_l(16) = New MTGCComboBoxItem("02:45", "2m + 45s", "")
                    v_dato_l(17) = New MTGCComboBoxItem("03:00", "3m", "")
                    v_dato_l(18) = New MTGCComboBoxItem("03:15", "3m + 15s", "")
                    v_dato_l(19) = New MTGCComboBoxItem("03:30", "3m + 30s", "")
                    v_dato_l(20) = New MTGCComboBoxItem("03:45", "3m + 45s", "")
                    v_dato_l(21) = New MTGCComboBoxItem("04:00", "4m", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Three commands share a twelve-entry list. Index 0 is a disable entry and index 1
                ' an immediate one, followed by mm:ss values from 00:05 to 04:00.
                Case "TIMER BIP", "TIMER PULS", "SET IR"
                    Dim v_dato_l(11) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("DISATTIVA", "Disattivato", "")
                    v_dato_l(1) = New MTGCComboBoxItem("IMMEDIATO", "1s", "")
                    v_dato_l(2) = New MTGCComboBoxItem("00:05", "5s", "")
                    v_dato_l(3) = New MTGCComboBoxItem("00:15", "15s", "")
                    v_dato_l(4) = New MTGCComboBoxItem("00:30", "30s", "")
                    v_dato_l(5) = New MTGCComboBoxItem("01:00", "1m", "")
                    v_dato_l(6) = New MTGCComboBoxItem("01:30", "1m/30s", "")
                    v_dato_l(7) = New MTGCComboBoxItem("02:00", "2m", "")
                    v_dato_l(8) = New MTGCComboBoxItem("02:30", "2m/30s", "")
                    v_dato_l(9) = New MTGCComboBoxItem("03:00", "3m", "")
                    v_dato_l(10) = New MTGCComboBoxItem("03:30", "3m/30s", "")
                    v_dato_l(11) = New MTGCComboBoxItem("04:00", "4m", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Nine timeout values from 00:05 to 01:00 are offered. There is no disable entry
                ' here, unlike the timer list above.
                Case "TIMEOUT IMPRONTE"
                    Dim v_dato_l(8) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("00:05", "5s", "")
                    v_dato_l(1) = New MTGCComboBoxItem("00:10", "10s", "")
                    v_dato_l(2) = New MTGCComboBoxItem("00:15", "15s", "")
                    v_dato_l(3) = New MTGCComboBoxItem("00:20", "20s", "")
                    v_dato_l(4) = New MTGCComboBoxItem("00:25", "25s", "")
                    v_dato_l(5) = New MTGCComboBoxItem("00:30", "30s", "")
                    v_dato_l(6) = New MTGCComboBoxItem("00:40", "40s", "")
                    v_dato_l(7) = New MTGCComboBoxItem("00:50", "50s", "")
                    v_dato_l(8) = New MTGCComboBoxItem("01:00", "1m", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Partial open and partial close are limited to three durations: 5, 10 and 15
                ' seconds.
                Case "APRI PARZIALE", "CHIUDI PARZIALE"
                    Dim v_dato_l(2) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("00:05", "05s", "")
                    v_dato_l(1) = New MTGCComboBoxItem("00:10", "10s", "")
                    v_dato_l(2) = New MTGCComboBoxItem("00:15", "15s", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Seven different commands all offer the same two-state choice, blocked or
                ' enabled, at indexes 0 and 1.
                Case "BLOCCO PULS", "TASTI", "TASTO SET-T", "AZIONI IR", "AZIONI NOTTE", "AZIONI GIORNO", "AZIONI PULS-NC"
                    Dim v_dato_l(1) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("BLOCCATO", "Tasti locali ", "")
                    v_dato_l(1) = New MTGCComboBoxItem("ABILITATO", "Tasti locali", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Four push-button behaviours are offered. The AZIONE entry's Col2 marks short
                ' press and long press as two different uses.
                Case "SET PULSANTE"
                    Dim v_dato_l(3) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("NA", "pulsante NA", "")
                    v_dato_l(1) = New MTGCComboBoxItem("NC", "pulsante NC", "")
                    v_dato_l(2) = New MTGCComboBoxItem("AZIONE", "pul. Short/Sw - Long/Az", "")
                    v_dato_l(3) = New MTGCComboBoxItem("BLOCCATO", "pulsante bloccato", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' The mode choice of summer or winter is only filled in for the two climate
                ' peripheral codes.
                Case "MODE"
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "CLIMA-03", "GRADO"
                            Dim v_dato_l(1) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("ESTATE", "set modalità estate", "")
                            v_dato_l(1) = New MTGCComboBoxItem("INVERNO", "set modalità inverno", "")

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                        ' Other peripherals reach this empty branch and leave the low combo
                        ' unchanged, as in the nested selects that have no matching case.
                        Case Else

                    End Select
                ' Four entries are offered: a disable entry followed by three threshold levels, at
                ' indexes 0 to 3.
                Case "SET LUX"
                    Dim v_dato_l(3) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("DISATTIVA", "Disabilita Lux", "")
                    v_dato_l(1) = New MTGCComboBoxItem("MIN", "Soglia lux", "")
                    v_dato_l(2) = New MTGCComboBoxItem("MEDIO", "Soglia lux", "")
                    v_dato_l(3) = New MTGCComboBoxItem("MAX", "Sogia lux", "")

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' The size of the user-profile list depends on the peripheral. It is 1999, 16 or 4
                ' profiles, each preceded by a "not associated" entry at index 0.
                Case "PROFILO UTENTE"
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "LP-COD", "LP-TAS", "LPE-TAG", "LPI-TAG", "LET03-TC", "LET06-TC"
                            ' The upper bound 1999 gives 2000 slots. Slot 0 is filled just below,
                            ' and the loop fills 1 to 1999, so no slot is left Nothing.
                            Dim v_dato_l(1999) As MTGCComboBoxItem

                            v_dato_l(0) = New MTGCComboBoxItem("---", "NON ASSOCIATO", "")
                            ' Format$(i) gives the plain digits of i, so each entry's index equals
                            ' the number it shows. For example, index 25 reads "25", which keeps
                            ' position and value aligned.
                            For i = 1 To 1999
                                v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                        ' This peripheral gets 16 profiles plus the "not associated" entry, 17
                        ' items in total at indexes 0 to 16.
                        Case "SIC-ELMO-C"
                            Dim v_dato_l(16) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("---", "NON ASSOCIATO", "")
                            For i = 1 To 16
                                v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                        ' This peripheral gets four profiles plus the "not associated" entry, five
                        ' items in total.
                        Case "AKITA08"
                            Dim v_dato_l(4) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("---", "NON ASSOCIATO", "")
                            For i = 1 To 4
                                v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Twenty numbered SMS choices are offered after a "no selection" entry at index 0.
                ' This applies to the two listed peripherals only; others leave the combo as it
                ' was.
                Case "INVIA SMS"
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "AKITA08", "GSMVOX"
                            Dim v_dato_l(20) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("---", "Nessuna Selez.", "")
                            For i = 1 To 20
                                v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Thirteen whole-degree setpoints are offered, each with "°C" in Col2.
                Case "SET TEMP"
                    Dim v_dato_l(12) As MTGCComboBoxItem
                    ' Subtracting 18 maps the temperature onto a zero-based slot. For i=18 the
                    ' slot is 0, and for i=30 it is 12, the array's upper bound, so the list fills
                    ' exactly.
                    For i = 18 To 30
                        v_dato_l(i - 18) = New MTGCComboBoxItem(Format$(i), "°C", "", "")
                    Next i

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' The three band setpoints add an OFF entry ahead of the same 18 to 30 °C range,
                ' so this array is one slot longer than the SET TEMP array.
                Case "SET TEMP-F1", "SET TEMP-F2", "SET TEMP-F3"
                    Dim v_dato_l(13) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("SET-F", "OFF", "")
                    For i = 18 To 30
                        ' Subtracting 17 shifts every temperature up by one slot to leave index 0
                        ' for the OFF entry. For i=18 the slot is 1, and for i=30 it is 13.
                        v_dato_l(i - 17) = New MTGCComboBoxItem(Format$(i), "°C", "", "")
                    Next i

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                Case "SET ORARIO"
                    ' There are 24 hours with four quarter-hour steps each, which gives 96 slots,
                    ' indexes 0 to 95.
                    Dim v_dato_l(95) As MTGCComboBoxItem
                    ' Hour i takes the four slots i*4 through i*4+3. For example, i=9 fills slots
                    ' 36 to 39 with "09:00", "09:15", "09:30" and "09:45", and i=23 ends at slot
                    ' 95 with "23:45".
                    For i = 0 To 23
                        ' Hours below 10 get a leading "0" so that every entry is five characters
                        ' in hh:mm form. Format$ alone would give "9:00" instead of "09:00".
                        If i < 10 Then
                            v_dato_l((i * 4)) = New MTGCComboBoxItem("0" & Format$(i) & ":00", "", "", "")
                            v_dato_l((i * 4) + 1) = New MTGCComboBoxItem("0" & Format$(i) & ":15", "", "", "")
                            v_dato_l((i * 4) + 2) = New MTGCComboBoxItem("0" & Format$(i) & ":30", "", "", "")
                            v_dato_l((i * 4) + 3) = New MTGCComboBoxItem("0" & Format$(i) & ":45", "", "", "")
                        Else
                            v_dato_l((i * 4)) = New MTGCComboBoxItem(Format$(i) & ":00", "", "", "")
                            v_dato_l((i * 4) + 1) = New MTGCComboBoxItem(Format$(i) & ":15", "", "", "")
                            v_dato_l((i * 4) + 2) = New MTGCComboBoxItem(Format$(i) & ":30", "", "", "")
                            v_dato_l((i * 4) + 3) = New MTGCComboBoxItem(Format$(i) & ":45", "", "", "")
                        End If
                    Next i

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' The two selects below test the same peripheral code against different values, so
                ' at most one of them loads a list. Any other peripheral loads nothing.
                Case "FAN"
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "CLIMA-03"
                            Dim v_dato_l(4) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("OFF", "stop attuatore CDZ", "", "")
                            v_dato_l(1) = New MTGCComboBoxItem("FAN-1", "set FAN attuatore CDZ", "", "")
                            v_dato_l(2) = New MTGCComboBoxItem("FAN-2", "set FAN attuatore CDZ", "", "")
                            v_dato_l(3) = New MTGCComboBoxItem("FAN-3", "set FAN attuatore CDZ", "", "")
                            v_dato_l(4) = New MTGCComboBoxItem("FAN-A", "set FAN Automatico attuatore CDZ", "", "")

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "GRADO"
                            ' This peripheral gets the same five fan settings as the one above
                            ' plus a sixth, FAN-P, so the array's upper bound is 5.
                            Dim v_dato_l(5) As MTGCComboBoxItem
                            v_dato_l(0) = New MTGCComboBoxItem("OFF", "stop attuatore CDZ", "", "")
                            v_dato_l(1) = New MTGCComboBoxItem("FAN-1", "set FAN attuatore CDZ", "", "")
                            v_dato_l(2) = New MTGCComboBoxItem("FAN-2", "set FAN attuatore CDZ", "", "")
                            v_dato_l(3) = New MTGCComboBoxItem("FAN-3", "set FAN attuatore CDZ", "", "")
                            v_dato_l(4) = New MTGCComboBoxItem("FAN-A", "set FAN Automatico attuatore CDZ", "", "")
                            v_dato_l(5) = New MTGCComboBoxItem("FAN-P", "set FAN Automatico/Orario", "", "")

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Both arming and disarming offer sector numbers. There are 32 for one peripheral
                ' and 4 for the other, which the two selects below check in turn.
                Case "INSER. SETTORE", "DISINSER. SETTORE"
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "SIC-ELMO-C"
                            Dim v_dato_l(31) As MTGCComboBoxItem
                            ' The loop counts from 1 while the slots count from 0, so sector n is
                            ' stored at index n-1. For example, sector 32 goes in slot 31, the
                            ' upper bound.
                            For i = 1 To 32
                                v_dato_l(i - 1) = New MTGCComboBoxItem(Format$(i), "sett.", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "AKITA08"
                            Dim v_dato_l(3) As MTGCComboBoxItem
                            For i = 1 To 4
                                v_dato_l(i - 1) = New MTGCComboBoxItem(Format$(i), "sett.", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Enabling and disabling inputs offer 64 inputs or 8 inputs depending on the
                ' peripheral, again stored at index n-1.
                Case "ABILITA ING.", "DISABILITA ING."
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "SIC-ELMO-C"
                            Dim v_dato_l(63) As MTGCComboBoxItem
                            For i = 1 To 64
                                v_dato_l(i - 1) = New MTGCComboBoxItem(Format$(i), "ing.", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                    Select Case periferica_rotolo.SelectedItem.Col2
                        Case "AKITA08"
                            Dim v_dato_l(7) As MTGCComboBoxItem
                            For i = 1 To 8
                                v_dato_l(i - 1) = New MTGCComboBoxItem(Format$(i), "ing.", "", "")
                            Next i

                            dato_l_rotolo.Items.Clear()
                            dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                            dato_l_rotolo.Items.AddRange(v_dato_l)
                            dato_l_rotolo.SelectedIndex = -1
                            dato_l_rotolo.Enabled = True
                    End Select
                ' Four user commands share one list of 1001 entries: the "not associated" entry at
                ' index 0, then users 1 to 1000 at matching indexes.
                Case "ELIMINA USER", "INSERISCI USER 1", "INSERISCI USER 2", "INSERISCI USER 3"
                    Dim v_dato_l(1000) As MTGCComboBoxItem
                    v_dato_l(0) = New MTGCComboBoxItem("NON ASSOCIATO", "", "", "")
                    For i = 1 To 1000
                        v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "", "", "")
                    Next i

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                Case "COMP LEVEL"
                    ' Ten compensation levels are offered, 0 to 9. Because the loop starts at 0,
                    ' each level sits at the same index as its value.
                    Dim v_dato_l(9) As MTGCComboBoxItem
                    For i = 0 To 9
                        v_dato_l(i) = New MTGCComboBoxItem(Format$(i), "lev.", "", "")
                    Next i

                    dato_l_rotolo.Items.Clear()
                    dato_l_rotolo.LoadingType = MTGCComboBox.CaricamentoCombo.Manuale
                    dato_l_rotolo.Items.AddRange(v_dato_l)
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = True
                ' Any unrecognised command leaves the low combo disabled with no selection. Its
                ' old items are not cleared here, so they remain in the list while it is disabled.
                Case Else
                    dato_l_rotolo.SelectedIndex = -1
                    dato_l_rotolo.Enabled = False
            End Select
        Else
            ' The same disabled state is used when the peripheral or the high-data combo has no
            ' selection.
            dato_l_rotolo.SelectedIndex = -1
            dato_l_rotolo.Enabled = False
        End If
' This is the single exit point for both normal completion and error recovery.
Uscita:
        Exit Sub
gestione_errore:
        ' Only the error description is shown to the user. The error is not raised again, so the
        ' caller gets no sign that the fill failed.
        MsgBox(Err.Description)
        ' Resume Uscita clears the error state and continues at the exit label, which leaves the
        ' subroutine.
        Resume Uscita
    End Sub

End Module
