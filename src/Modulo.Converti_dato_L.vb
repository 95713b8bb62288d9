' Turns a pair of display strings into the one-byte code for a setting. valore_H picks the kind of
' parameter and valore_L the chosen setting, while tipo_p, the device type, is consulted only for
' the relay and MODE kinds. Most kinds look up fixed strings in nested Select Case tables and give
' 255 for anything they do not list. Numeric kinds read valore_L with Val, then range-check it,
' wrap it modulo 256 or turn it into a time slot. The function keeps no state, so calls need no
' particular order.
Partial Module Modulo

    ''' <summary>
    ''' Each branch returns as soon as it matches. Only an out-of-range SET TEMP value leaves the
    ''' outer Select without returning.
    ''' </summary>
    Public Function converti_dato_l_value(ByVal tipo_p As String, ByVal valore_H As String, ByVal valore_L As String) As Byte

        Select Case valore_H
            Case "RL NODO-v1"

                ' A tipo_p other than these two gives 255.
                Select Case tipo_p
                    ' Relay 1 uses codes 1 to 4 and relay 2 continues with 5 to 8, so the two
                    ' relays never share a code.
                    Case "REL1NODO"
                        Select Case valore_L
                            Case "RL1-IMPULS."
                                Return 1
                            Case "RL1-SWITCH"
                                Return 2
                            Case "RL1-ON"
                                Return 3
                            Case "RL1-OFF"
                                Return 4
                            Case Else
                                Return 255
                        End Select
                    Case "REL2NODO"
                        Select Case valore_L
                            Case "RL2-IMPULS."
                                Return 5
                            Case "RL2-SWITCH"
                                Return 6
                            Case "RL2-ON"
                                Return 7
                            Case "RL2-OFF"
                                Return 8
                            Case Else
                                Return 255
                        End Select
                    Case Else
                        Return 255
                End Select

            ' Reading each time as mm:ss, the code is the total number of seconds, minutes times
            ' 60 plus seconds; for example "01:15" gives 75. The longest entry, "04:00" = 240,
            ' still leaves 255 free to mark an unknown setting.
            Case "RL ON/OFF", "RL OFF/ON"
                Select Case valore_L
                    Case "IMP."
                        Return 1
                    Case "00:05"
                        Return 5
                    Case "00:10"
                        Return 10
                    Case "00:15"
                        Return 15
                    Case "00:20"
                        Return 20
                    Case "00:25"
                        Return 25
                    Case "00:30"
                        Return 30
                    Case "00:40"
                        Return 40
                    Case "00:50"
                        Return 50
                    Case "01:00"
                        Return 60
                    Case "01:15"
                        Return 75
                    Case "01:30"
                        Return 90
                    Case "01:45"
                        Return 105
                    Case "02:00"
                        Return 120
                    Case "02:15"
                        Return 135
                    Case "02:30"
                        Return 150
                    Case "02:45"
                        Return 165
                    Case "03:00"
                        Return 180
                    Case "03:15"
                        Return 195
                    Case "03:30"
                        Return 210
                    Case "03:45"
                        Return 225
                    Case "04:00"
                        Return 240
                    Case Else
                        Return 255
                End Select


            ' Uses the same seconds coding but stops at one minute, so "01:15" gives 255 here
            ' while RL ON/OFF gives 75.
            Case "TIMEOUT IMPRONTE"
                Select Case valore_L
                    Case "00:05"
                        Return 5
                    Case "00:10"
                        Return 10
                    Case "00:15"
                        Return 15
                    Case "00:20"
                        Return 20
                    Case "00:25"
                        Return 25
                    Case "00:30"
                        Return 30
                    Case "00:40"
                        Return 40
                    Case "00:50"
                        Return 50
                    Case "01:00"
                        Return 60
                    Case Else
                        Return 255
                End Select

            ' Here 0 (DISATTIVA) is a valid setting, not a failure. The timed steps skip "00:10",
            ' so that string gives 255 under these kinds even though RL ON/OFF accepts it.
            Case "TIMER BIP", "TIMER PULS", "SET IR"
                Select Case valore_L
                    Case "DISATTIVA"
                        Return 0
                    Case "IMMEDIATO"
                        Return 1
                    Case "00:05"
                        Return 5
                    Case "00:15"
                        Return 15
                    Case "00:30"
                        Return 30
                    Case "01:00"
                        Return 60
                    Case "01:30"
                        Return 90
                    Case "02:00"
                        Return 120
                    Case "02:30"
                        Return 150
                    Case "03:00"
                        Return 180
                    Case "03:30"
                        Return 210
                    Case "04:00"
                        Return 240
                    Case Else
                        Return 255
                End Select

            Case "APRI PARZIALE", "CHIUDI PARZIALE"
                Select Case valore_L
                    Case "00:05"
                        Return 5
                    Case "00:10"
                        Return 10
                    Case "00:15"
                        Return 15
                    Case Else
                        Return 255
                End Select

            ' Every kind listed shares the same two-state table, with BLOCCATO as 0 and ABILITATO
            ' as 1.
            Case "BLOCCO PULS", "TASTI", "TASTO SET/T", "AZIONI IR", "AZIONI NOTTE", "AZIONI GIORNO", "AZIONI PULS-NC"
                Select Case valore_L
                    Case "BLOCCATO"
                        Return 0
                    Case "ABILITATO"
                        Return 1
                    Case Else
                        Return 255
                End Select

            Case "SET PULSANTE"
                Select Case valore_L
                    Case "NA"
                        Return 0
                    Case "NC"
                        Return 1
                    Case "AZIONE"
                        Return 2
                    Case "BLOCCATO"
                        Return 3
                    Case Else
                        Return 255
                End Select

            ' The same season strings are accepted only for the two listed device types; any other
            ' tipo_p gives 255 whatever valore_L is.
            Case "MODE"
                Select Case tipo_p
                    Case "CLIMA-03", "GRADO"
                        Select Case valore_L
                            Case "ESTATE"
                                Return 1
                            Case "INVERNO"
                                Return 2
                            Case Else
                                Return 255
                        End Select
                    Case Else
                        Return 255
                End Select

            Case "SET LUX"
                Select Case valore_L
                    Case "DISATTIVA"
                        Return 0
                    Case "MIN"
                        Return 1
                    Case "MEDIO"
                        Return 2
                    Case "MAX"
                        Return 3
                    Case Else
                        Return 255
                End Select

            ' Val reads the leading number of valore_L. "7" gives 7, and "300" gives 300 Mod 256 =
            ' 44. Text with no leading number gives 0, the same code as NON ASSOCIATO. A negative
            ' number keeps its sign through Mod, so CByte raises an OverflowException.
            Case "PROFILO UTENTE"
                If valore_L = "NON ASSOCIATO" Then
                    Return 0
                Else
                    Return CByte(Val(valore_L) Mod 256)
                End If

            ' Follows the same rule as PROFILO UTENTE: NON ASSOCIATO is 0 and any other value is
            ' wrapped modulo 256.
            Case "INVIA SMS"
                If valore_L = "NON ASSOCIATO" Then
                    Return 0
                Else
                    Return CByte(Val(valore_L) Mod 256)
                End If

            Case "SET TEMP", "SET TEMP-F0", "SET TEMP-F1", "SET TEMP-F2", "SET TEMP-F3"
                ' Maps 18..30 onto 1..13, so "22" gives 22 - 18 + 1 = 5. This branch has no Else,
                ' so any other value leaves the Select.
                If (Val(valore_L) >= 18 And Val(valore_L) <= 30) Then
                    Return CByte(Val(valore_L) - 18 + 1)
                End If

            ' Codes start at 1 for OFF rather than 0, and an unlisted speed gives 255.
            Case "FAN"
                Select Case valore_L
                    Case "OFF"
                        Return 1
                    Case "FAN-1"
                        Return 2
                    Case "FAN-2"
                        Return 3
                    Case "FAN-3"
                        Return 4
                    Case "FAN-A"
                        Return 5
                    Case "FAN-P"
                        Return 6
                    Case Else
                        Return 255
                End Select

            Case "SET ORARIO"
                ' Counts quarter hours from 1. Characters 1-2 are the hours and 4-5 the minutes,
                ' so "02:30" gives 2*4 + 1 + 30/15 = 11 and "00:00" gives 1. A minute value that
                ' is not a multiple of 15 produces a fraction that CByte rounds; "00:20" gives
                ' 2.333, which becomes 2. A result above 255, such as "63:45" = 256, makes CByte
                ' raise an OverflowException.
                Return CByte(Val(Mid(valore_L, 1, 2)) * 4 + 1 + Val(Mid(valore_L, 4, 2)) / 15)

            Case "INSER. SETTORE", "DISINSER. SETTORE"
                ' Sector numbers 1..32 pass through unchanged, and 0 or 33 give 255. A fraction
                ' inside the range, such as 1.4, is rounded by CByte to 1.
                If (Val(valore_L) >= 1 And Val(valore_L) <= 32) Then
                    Return CByte(Val(valore_L))
                Else
                    Return 255
                End If


            Case "ABILITA ING.", "DISABILITA ING."
                ' Same pass-through check as for sectors, but over inputs 1..64.
                If (Val(valore_L) >= 1 And Val(valore_L) <= 64) Then
                    Return CByte(Val(valore_L))
                Else
                    Return 255
                End If


            ' User slots follow the PROFILO UTENTE rule: NON ASSOCIATO is 0 and any other value is
            ' wrapped modulo 256.
            Case "ELIMINA USER", "INSERISCI USER 1", "INSERISCI USER 2", "INSERISCI USER 3"
                If valore_L = "NON ASSOCIATO" Then
                    Return 0
                Else
                    Return CByte(Val(valore_L) Mod 256)
                End If

            Case "COMP LEVEL"
                ' Unlike the sector and input ranges, 0 is accepted here as a valid level.
                If (Val(valore_L) >= 0 And Val(valore_L) <= 9) Then
                    Return CByte(Val(valore_L))
                Else
                    Return 255
                End If

            ' An unknown kind gives 255 whatever tipo_p and valore_L are.
            Case Else
                Return 255

        End Select

        ' Reached only by a "SET TEMP" value outside 18..30, such as the OFF entry ("SET-F") of
        ' SET TEMP-F1 to F3, which gives 0 as its index in the list.
        Return 0

    End Function

End Module
