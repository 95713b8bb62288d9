' Turns the numeric fields of a peripheral command into display labels, chosen by the peripheral's
' type name as returned by converti_tipo_periferica_stringa. converti_dato_h_stringa maps the high
' value to a command label. converti_dato_l_stringa first calls it, then selects on that label's
' exact text to decode the low value. The label strings therefore act as shared keys between the
' two functions: renaming a label in the first function silently sends the second to its "---"
' fallback. Every unmatched type, label or value yields "---" rather than an error.
Partial Module Modulo

    ''' <summary>
    ''' Gets the command label for valore under peripheral type tipo_p. It resolves the type name
    ''' once, then looks valore up in that type's own table, so the same number means different
    ''' commands on different devices. Values missing from a table, such as 4 for REL1NODO or 3 for
    ''' CLIMA-03, fall to that table's Case Else and give "---".
    ''' </summary>
    Public Function converti_dato_h_stringa(tipo_p As Integer, valore As Integer) As String
        ' The type code is turned into a name on every call, and matching is on exact text. A name
        ' that none of these cases list reaches the final Case Else and gives "---" for any value.
        Select Case converti_tipo_periferica_stringa(tipo_p)
            ' Both node relay types share one table. Only value 6 produces "RL NODO-v1", and
            ' converti_dato_l_stringa branches on the type name again for it, because REL1NODO and
            ' REL2NODO accept different low values.
            Case "REL1NODO", "REL2NODO"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "RL ON"
                    Case 2
                        converti_dato_h_stringa = "RL OFF"
                    Case 3
                        converti_dato_h_stringa = "RL ON/OFF"
                    Case 5
                        converti_dato_h_stringa = "RL SWITCH"
                    Case 6
                        converti_dato_h_stringa = "RL NODO-v1"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Values 4 and 5 give the two partial labels, and converti_dato_l_stringa pairs those
            ' with a short duration of 5, 10 or 15. The other labels here have no low-value
            ' decoding.
            Case "AUT-TAP"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "APRI"
                    Case 2
                        converti_dato_h_stringa = "CHIUDI"
                    Case 3
                        converti_dato_h_stringa = "STOP"
                    Case 4
                        converti_dato_h_stringa = "APRI PARZIALE"
                    Case 5
                        converti_dato_h_stringa = "CHIUDI PARZIALE"
                    Case 6
                        converti_dato_h_stringa = "BLOCCO PULS"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' This table has no partial open or close, so values 4 and 5 give "---" for this type.
            ' BASCULA and BLOCCO PULS share codes 3 and 6 with other devices.
            Case "AUT-PS"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "APRI"
                    Case 2
                        converti_dato_h_stringa = "CHIUDI"
                    Case 3
                        converti_dato_h_stringa = "BASCULA"
                    Case 6
                        converti_dato_h_stringa = "BLOCCO PULS"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' These relay boards add "RL OFF/ON" at 4 and "SET PULSANTE" at 6. This table is the
            ' only source of "SET PULSANTE", so the NA/NC/AZIONE/BLOCCATO decoding applies only to
            ' these three types. 254 is a setup code and has no low-value meaning.
            Case "REL-02", "REL-04", "REL-08"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "RL ON"
                    Case 2
                        converti_dato_h_stringa = "RL OFF"
                    Case 3
                        converti_dato_h_stringa = "RL ON/OFF"
                    Case 4
                        converti_dato_h_stringa = "RL OFF/ON"
                    Case 5
                        converti_dato_h_stringa = "RL SWITCH"
                    Case 6
                        converti_dato_h_stringa = "SET PULSANTE"
                    Case 254
                        converti_dato_h_stringa = "SETUP"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Same as the relay boards for 1 to 5 and 254, but 6 is "BLOCCO PULS" (low value
            ' blocked or enabled) and 7 is "TIMER PULS", which shares the timer list with "SET IR"
            ' and "TIMER BIP".
            Case "LUX-02"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "RL ON"
                    Case 2
                        converti_dato_h_stringa = "RL OFF"
                    Case 3
                        converti_dato_h_stringa = "RL ON/OFF"
                    Case 4
                        converti_dato_h_stringa = "RL OFF/ON"
                    Case 5
                        converti_dato_h_stringa = "RL SWITCH"
                    Case 6
                        converti_dato_h_stringa = "BLOCCO PULS"
                    Case 7
                        converti_dato_h_stringa = "TIMER PULS"
                    Case 254
                        converti_dato_h_stringa = "SETUP"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Each label from 4 to 9 has its own branch in converti_dato_l_stringa: a timer for
            ' SET IR, a three-level setting for SET LUX, and blocked or enabled for the AZIONI
            ' labels.
            Case "LUX-IR"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "RL ON"
                    Case 2
                        converti_dato_h_stringa = "RL OFF"
                    Case 3
                        converti_dato_h_stringa = "RL ON/OFF"
                    Case 4
                        converti_dato_h_stringa = "SET IR"
                    Case 5
                        converti_dato_h_stringa = "SET LUX"
                    Case 6
                        converti_dato_h_stringa = "AZIONI IR"
                    Case 7
                        converti_dato_h_stringa = "AZIONI NOTTE"
                    Case 8
                        converti_dato_h_stringa = "AZIONI GIORNO"
                    Case 9
                        converti_dato_h_stringa = "AZIONI PULS-NC"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Values 1 to 10 are dimming steps, 1 being OFF and 10 being 100%. None of these
            ' labels has a branch in converti_dato_l_stringa, so the low value of a LUX-D command
            ' always shows "---".
            Case "LUX-D"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "OFF"
                    Case 2
                        converti_dato_h_stringa = "15%"
                    Case 3
                        converti_dato_h_stringa = "25%"
                    Case 4
                        converti_dato_h_stringa = "40%"
                    Case 5
                        converti_dato_h_stringa = "50%"
                    Case 6
                        converti_dato_h_stringa = "60%"
                    Case 7
                        converti_dato_h_stringa = "70%"
                    Case 8
                        converti_dato_h_stringa = "80%"
                    Case 9
                        converti_dato_h_stringa = "90%"
                    Case 10
                        converti_dato_h_stringa = "100%"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' There is no code 3. Code 4, "SET TEMP", makes the low value a temperature offset
            ' that converti_dato_l_stringa adds to 18.
            Case "CLIMA-03"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "MODE"
                    Case 2
                        converti_dato_h_stringa = "FAN"
                    Case 4
                        converti_dato_h_stringa = "SET TEMP"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' MODE and FAN decode like CLIMA-03. The SET TEMP-F0 to F3 labels differ in text from
            ' "SET TEMP", so their low value is not decoded as a temperature and shows "---". The
            ' same happens for SET ORARIO. TASTI and TASTO SET/T decode as blocked or enabled.
            Case "GRADO"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "MODE"
                    Case 2
                        converti_dato_h_stringa = "FAN"
                    Case 3
                        converti_dato_h_stringa = "SET ORARIO"
                    Case 4
                        converti_dato_h_stringa = "SET TEMP-F0"
                    Case 5
                        converti_dato_h_stringa = "SET TEMP-F1"
                    Case 6
                        converti_dato_h_stringa = "SET TEMP-F2"
                    Case 7
                        converti_dato_h_stringa = "SET TEMP-F3"
                    Case 9
                        converti_dato_h_stringa = "TASTI"
                    Case 10
                        converti_dato_h_stringa = "TASTO SET/T"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Every value from 1 to 8 gives the same label. converti_dato_l_stringa still uses
            ' valore_H as the upper part of the profile number, so the distinction lost here comes
            ' back there. 0 and anything above 8 give "---".
            Case "LPE-TAG", "LPI-TAG", "LP-COD", "LET03-TC", "LET06-TC"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 2
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 3
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 4
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 5
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 6
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 7
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 8
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Like the reader types for 1 to 8, plus three beep commands. Only "TIMER BIP" has a
            ' low-value branch (the timer list). ON BIP and OFF BIP always show "---" for the low
            ' value.
            Case "LP-TAS"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 2
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 3
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 4
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 5
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 6
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 7
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 8
                        converti_dato_h_stringa = "PROFILO UTENTE"
                    Case 9
                        converti_dato_h_stringa = "ON BIP"
                    Case 10
                        converti_dato_h_stringa = "OFF BIP"
                    Case 11
                        converti_dato_h_stringa = "TIMER BIP"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Sector labels take a low value of 1 to 32 and input labels take 1 to 64 in
            ' converti_dato_l_stringa. The two TOTALE labels have no low-value branch.
            Case "SIC-ELMO", "SIC-ELMO-C"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "INSER. TOTALE"
                    Case 2
                        converti_dato_h_stringa = "INSER. SETTORE"
                    Case 3
                        converti_dato_h_stringa = "ABILITA ING."
                    Case 4
                        converti_dato_h_stringa = "DISINSER. TOTALE"
                    Case 5
                        converti_dato_h_stringa = "DISINSER. SETTORE"
                    Case 6
                        converti_dato_h_stringa = "DISABILITA ING."
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Shares codes 1 to 6 with SIC-ELMO, and adds 10 (SMS slot 1 to 20 in the low value)
            ' and 11, "RL ACTIVE", which has no low-value decoding.
            Case "AKITA08"
                Select Case valore
                    Case 1
                        converti_dato_h_stringa = "INSER. TOTALE"
                    Case 2
                        converti_dato_h_stringa = "INSER. SETTORE"
                    Case 3
                        converti_dato_h_stringa = "ABILITA ING."
                    Case 4
                        converti_dato_h_stringa = "DISINSER. TOTALE"
                    Case 5
                        converti_dato_h_stringa = "DISINSER. SETTORE"
                    Case 6
                        converti_dato_h_stringa = "DISABILITA ING."
                    Case 10
                        converti_dato_h_stringa = "INVIA SMS"
                    Case 11
                        converti_dato_h_stringa = "RL ACTIVE"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Only code 11 has a meaning for this type; every other value gives "---".
            Case "PABX"
                Select Case valore
                    Case 11
                        converti_dato_h_stringa = "RL ACTIVE"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            ' Uses the same codes 10 and 11 as AKITA08 without the alarm commands.
            Case "GSMVOX"
                Select Case valore
                    Case 10
                        converti_dato_h_stringa = "INVIA SMS"
                    Case 11
                        converti_dato_h_stringa = "RL ACTIVE"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select
            Case "F-PRINT"
                ' Only the low four bits choose the command. The upper bits carry extra data: bits
                ' 6 and 7 pick the user slot for code 4, and converti_dato_l_stringa uses the
                ' whole upper nibble as the high part of the user number. For example, valore &H12
                ' (18) gives 18 And 15 = 2, which is "ELIMINA USER".
                Select Case valore And &HF
                    Case 1
                        converti_dato_h_stringa = "LEGGI USER"
                    Case 2
                        converti_dato_h_stringa = "ELIMINA USER"
                    Case 4
                        ' And &HC0 keeps bits 6 and 7, and \64 shifts them down to 0 to 3. For
                        ' example, &H84 (132) And &HC0 = 128, and 128 \ 64 = 2 gives "INSERISCI
                        ' USER 2". A zero slot gives "---" even though the command bits are 4.
                        Select Case ((valore And &HC0) \ 64)
                            Case 1
                                converti_dato_h_stringa = "INSERISCI USER 1"
                            Case 2
                                converti_dato_h_stringa = "INSERISCI USER 2"
                            Case 3
                                converti_dato_h_stringa = "INSERISCI USER 3"
                            Case Else
                                converti_dato_h_stringa = "---"
                        End Select
                    Case 5
                        converti_dato_h_stringa = "TIME-OUT IMPRONTE"
                    Case 6
                        converti_dato_h_stringa = "COMP-LEVEL"
                    Case Else
                        converti_dato_h_stringa = "---"
                End Select

            ' Reached for any type name not listed above, including empty text, so unknown devices
            ' show "---" instead of raising an error.
            Case Else
                converti_dato_h_stringa = "---"
        End Select
    End Function

    ''' <summary>
    ''' Gets the label for valore_L in the context of the command that valore_H stands for on type
    ''' tipo_p. The meaning of the low value is chosen by the high label's text, not by valore_H
    ''' directly. Some branches, the user and profile numbers, also fold valore_H into the result.
    ''' </summary>
    Public Function converti_dato_l_stringa(tipo_p As Integer, valore_H As Integer, valore_L As Integer) As String
        Dim dato_H As String
        ' Holds the combined number built from the high and low values for the profile and
        ' fingerprint-user branches. It is only assigned in those branches.
        Dim dato_L As Integer

        ' The high label is computed first because every case below is keyed on its exact text. A
        ' high value that maps to "---" always ends in the final Case Else.
        dato_H = converti_dato_h_stringa(tipo_p, valore_H)

        Select Case dato_H
            Case "RL NODO-v1"
                ' "RL NODO-v1" comes only from the two node relay types. REL1NODO accepts low
                ' values 1 to 4 for relay 1 and REL2NODO accepts 5 to 8 for relay 2, so a value
                ' valid for one type gives "---" on the other.
                Select Case converti_tipo_periferica_stringa(tipo_p)
                    Case "REL1NODO"
                        Select Case valore_L
                            Case 1
                                converti_dato_l_stringa = "RL1-IMPULS."
                            Case 2
                                converti_dato_l_stringa = "RL1-SWITCH"
                            Case 3
                                converti_dato_l_stringa = "RL1-ON"
                            Case 4
                                converti_dato_l_stringa = "RL1-OFF"
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                    Case "REL2NODO"
                        Select Case valore_L
                            Case 5
                                converti_dato_l_stringa = "RL2-IMPULS."
                            Case 6
                                converti_dato_l_stringa = "RL2-SWITCH"
                            Case 7
                                converti_dato_l_stringa = "RL2-ON"
                            Case 8
                                converti_dato_l_stringa = "RL2-OFF"
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Low values are durations shown as two clock fields, where the tens above 59 roll
            ' into the first field: 75 gives "01:15" because 75 = 60 + 15. Only the listed steps
            ' are accepted, so 45 or 100 give "---". 1 means a pulse ("IMP.") instead of a time.
            Case "RL ON/OFF", "RL OFF/ON"
                Select Case valore_L
                    Case 1
                        converti_dato_l_stringa = "IMP."
                    Case 5
                        converti_dato_l_stringa = "00:05"
                    Case 10
                        converti_dato_l_stringa = "00:10"
                    Case 15
                        converti_dato_l_stringa = "00:15"
                    Case 20
                        converti_dato_l_stringa = "00:20"
                    Case 25
                        converti_dato_l_stringa = "00:25"
                    Case 30
                        converti_dato_l_stringa = "00:30"
                    Case 40
                        converti_dato_l_stringa = "00:40"
                    Case 50
                        converti_dato_l_stringa = "00:50"
                    Case 60
                        converti_dato_l_stringa = "01:00"
                    Case 75
                        converti_dato_l_stringa = "01:15"
                    Case 90
                        converti_dato_l_stringa = "01:30"
                    Case 105
                        converti_dato_l_stringa = "01:45"
                    Case 120
                        converti_dato_l_stringa = "02:00"
                    Case 135
                        converti_dato_l_stringa = "02:15"
                    Case 150
                        converti_dato_l_stringa = "02:30"
                    Case 165
                        converti_dato_l_stringa = "02:45"
                    Case 180
                        converti_dato_l_stringa = "03:00"
                    Case 195
                        converti_dato_l_stringa = "03:15"
                    Case 210
                        converti_dato_l_stringa = "03:30"
                    Case 225
                        converti_dato_l_stringa = "03:45"
                    Case 240
                        converti_dato_l_stringa = "04:00"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' A shorter step list than the ON/OFF relays, with 0 meaning disabled. Note that 10,
            ' 20 and 75 are not accepted here even though the relay list takes them; they give
            ' "---".
            Case "SET IR", "TIMER BIP", "TIMER PULS"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "DISATTIVA"
                    Case 1
                        converti_dato_l_stringa = "IMP."
                    Case 5
                        converti_dato_l_stringa = "00:05"
                    Case 15
                        converti_dato_l_stringa = "00:15"
                    Case 30
                        converti_dato_l_stringa = "00:30"
                    Case 60
                        converti_dato_l_stringa = "01:00"
                    Case 90
                        converti_dato_l_stringa = "01:30"
                    Case 120
                        converti_dato_l_stringa = "02:00"
                    Case 150
                        converti_dato_l_stringa = "02:30"
                    Case 180
                        converti_dato_l_stringa = "03:00"
                    Case 210
                        converti_dato_l_stringa = "03:30"
                    Case 240
                        converti_dato_l_stringa = "04:00"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Partial travel times accept only 5, 10 or 15; any other value gives "---".
            Case "APRI PARZIALE", "CHIUDI PARZIALE"
                Select Case valore_L
                    Case 5
                        converti_dato_l_stringa = "00:05"
                    Case 10
                        converti_dato_l_stringa = "00:10"
                    Case 15
                        converti_dato_l_stringa = "00:15"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Fingerprint timeout steps run from 5 to 60 in the same clock style, so 60 shows as
            ' "01:00". There is no zero or pulse entry here.
            Case "TIME-OUT IMPRONTE"
                Select Case valore_L
                    Case 5
                        converti_dato_l_stringa = "00:05"
                    Case 10
                        converti_dato_l_stringa = "00:10"
                    Case 15
                        converti_dato_l_stringa = "00:15"
                    Case 20
                        converti_dato_l_stringa = "00:20"
                    Case 25
                        converti_dato_l_stringa = "00:25"
                    Case 30
                        converti_dato_l_stringa = "00:30"
                    Case 40
                        converti_dato_l_stringa = "00:40"
                    Case 50
                        converti_dato_l_stringa = "00:50"
                    Case 60
                        converti_dato_l_stringa = "01:00"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Reached only from the REL-02, REL-04 and REL-08 code 6, and sets how the input
            ' button behaves: 0 NA, 1 NC, 2 action, 3 blocked.
            Case "SET PULSANTE"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "NA"
                    Case 1
                        converti_dato_l_stringa = "NC"
                    Case 2
                        converti_dato_l_stringa = "AZIONE"
                    Case 3
                        converti_dato_l_stringa = "BLOCCATO"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' All these labels are simple switches: 0 blocked, 1 enabled, and anything else "---".
            Case "BLOCCO PULS", "TASTI", "TASTO SET/T", "AZIONI IR", "AZIONI NOTTE", "AZIONI GIORNO", "AZIONI PULS-NC"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "BLOCCATO"
                    Case 1
                        converti_dato_l_stringa = "ABILITATO"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' "MODE" is produced only for CLIMA-03 and GRADO, so the inner type check always
            ' matches in the shown code. It keeps the season meaning tied to those two types if
            ' another table starts using the label.
            Case "MODE"
                Select Case converti_tipo_periferica_stringa(tipo_p)
                    Case "CLIMA-03", "GRADO"
                        Select Case valore_L
                            Case 1
                                converti_dato_l_stringa = "ESTATE"
                            Case 2
                                converti_dato_l_stringa = "INVERNO"
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' A three-level brightness threshold for LUX-IR, with 0 disabling it.
            Case "SET LUX"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "DISATTIVA"
                    Case 1
                        converti_dato_l_stringa = "MIN"
                    Case 2
                        converti_dato_l_stringa = "MEDIO"
                    Case 3
                        converti_dato_l_stringa = "MAX"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' The low value is an offset from 18, so 0 to 12 shows 18 to 30. For example, 4 gives
            ' Format(22), which is "22". Values outside the range give "---" instead of
            ' extrapolating.
            Case "SET TEMP"
                Select Case valore_L
                    Case 0 To 12
                        converti_dato_l_stringa = Format(valore_L + 18)
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Fan speed codes 1 to 6. Code 1 is off, and 5 and 6 are the letter-suffixed modes.
            Case "FAN"
                Select Case valore_L
                    Case 1
                        converti_dato_l_stringa = "OFF"
                    Case 2
                        converti_dato_l_stringa = "FAN-1"
                    Case 3
                        converti_dato_l_stringa = "FAN-2"
                    Case 4
                        converti_dato_l_stringa = "FAN-3"
                    Case 5
                        converti_dato_l_stringa = "FAN-A"
                    Case 6
                        converti_dato_l_stringa = "FAN-P"
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' A zero low value means no profile is linked, whatever valore_H is, so exact
            ' multiples of 256 can never be shown as numbers. Otherwise the number is valore_H *
            ' 256 + valore_L: valore_H 3 with valore_L 232 gives 768 + 232 = 1000. Results above
            ' 2000, such as valore_H 7 with valore_L 209 (2001), show "---".
            Case "PROFILO UTENTE"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "NON ASSOCIATO"
                    Case Else
                        dato_L = valore_H * 256 + valore_L
                        Select Case dato_L
                            Case 1 To 2000
                                converti_dato_l_stringa = Format(dato_L)
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                End Select

            ' SMS slot numbers; 0 means no slot is linked, and only 1 to 20 are shown.
            Case "INVIA SMS"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "NON ASSOCIATO"
                    Case Else
                        Select Case valore_L
                            Case 1 To 20
                                converti_dato_l_stringa = Format(valore_L)
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                End Select

            ' Sector numbers 1 to 32 are shown as plain digits; 0 and anything above 32 give
            ' "---".
            Case "INSER. SETTORE", "DISINSER. SETTORE"
                Select Case valore_L
                    Case 1 To 32
                        converti_dato_l_stringa = Format(valore_L)
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Input numbers use a wider range than sectors, 1 to 64.
            Case "ABILITA ING.", "DISABILITA ING."
                Select Case valore_L
                    Case 1 To 64
                        converti_dato_l_stringa = Format(valore_L)
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' As with profiles, a zero low value means no user is linked. Otherwise the upper
            ' nibble of valore_H, taken with And &HF0 and then \16, becomes the high part of the
            ' user number. For example, valore_H &H12 gives 1, and valore_L 44 gives 256 + 44 =
            ' 300. Results outside 1 to 1000 show "---".
            Case "ELIMINA USER", "INSERISCI USER 1", "INSERISCI USER 2", "INSERISCI USER 3"
                Select Case valore_L
                    Case 0
                        converti_dato_l_stringa = "NON ASSOCIATO"
                    Case Else
                        dato_L = ((valore_H And &HF0) \ 16) * 256 + valore_L
                        Select Case dato_L
                            Case 1 To 1000
                                converti_dato_l_stringa = Format(dato_L)
                            Case Else
                                converti_dato_l_stringa = "---"
                        End Select
                End Select

            ' Comparison level for the fingerprint reader, shown as a single digit from 0 to 9.
            Case "COMP-LEVEL"
                Select Case valore_L
                    Case 0 To 9
                        converti_dato_l_stringa = Format(valore_L)
                    Case Else
                        converti_dato_l_stringa = "---"
                End Select

            ' Catches every high label that has no low-value meaning, such as SETUP, RL ON, APRI,
            ' STOP, the TOTALE labels, RL ACTIVE, LEGGI USER, the LUX-D levels and "---" itself.
            Case Else
                converti_dato_l_stringa = "---"
        End Select
    End Function

End Module
