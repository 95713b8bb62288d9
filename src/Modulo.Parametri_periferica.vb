' Decodes a peripheral's raw status bytes into readable label texts, and maps scenario-action
' category names to numeric codes. mostra_paramaetri_periferica reads entries 3 to 6 of
' Var_instring and derives a type code from entry 6. It turns that code into a type name through
' converti_tipo_periferica_stringa, then picks type-specific bit fields out of the four bytes to
' fill its ByRef label parameters. Only the labels a given type uses are assigned, so any other
' label comes back holding whatever the caller passed in. converti_tipo_azione_scenario_value
' stands alone and returns 255 for any name it does not recognise.
Partial Module Modulo

    ''' <summary>
    ''' Fills the eight ByRef strings from the status bytes held in Var_instring(3) to
    ''' Var_instring(6), called bytes 3 to 6 below. Label_1 always gets the type name, while the
    ''' other labels are set case by case. Label_7 and Label_8 are written only by the GRADO branch.
    ''' A type name with no branch, or one of the empty branches, leaves Labels 2 to 8 as the caller
    ''' passed them.
    ''' </summary>
    Public Sub mostra_paramaetri_periferica(ByRef Label_1_Parametro As String, ByRef Label_2_Parametro As String, ByRef Label_3_Parametro As String, ByRef Label_4_Parametro As String, ByRef Label_5_Parametro As String, ByRef Label_6_Parametro As String, ByRef Label_7_Parametro As String, ByRef Label_8_Parametro As String)
        Dim Var_byte_par_3 As Byte
        Dim Var_byte_par_4 As Byte
        Dim Var_byte_par_5 As Byte
        Dim Var_byte_par_6 As Byte
        Dim Var_byte_tipo As Byte
        Dim Var_byte_conv As Byte
        Dim Var_by As Byte
        Dim Var_stringa_1 As String

        Dim Var_double_conv As Double
        Dim Var_byte_conv_4 As Byte
        Dim Var_byte_conv_5 As Byte

        Dim Var_byte_conv_3 As Byte ' cmq
        Dim Var_stringa_2, Var_stringa_3 As String
        Dim Var_byte_conv_2, Var_byte_conv_6, Var_byte_conv_7 As Byte


        ' Any runtime error in the body, such as a Var_instring value that cannot be converted to
        ' a Byte, jumps to gesisce_errore. Labels assigned before the error keep their new text.
        On Error GoTo gesisce_errore

        ' Each entry is converted to a Byte, so every later mask and shift works on values from 0
        ' to 255.
        Var_byte_par_3 = Var_instring(3)
        Var_byte_par_4 = Var_instring(4)
        Var_byte_par_5 = Var_instring(5)
        Var_byte_par_6 = Var_instring(6)

        ' Values below 251 keep only their low 6 bits as the type, because the top two bits carry
        ' flags that the GRADO, LUX-IR and badge branches read from byte 6 itself. For example,
        ' 197 (binary 11000101) gives type 5. Values 251 to 255 are used whole as type codes.
        If Var_byte_par_6 < 251 Then
            Var_byte_tipo = Var_byte_par_6 And 63
        Else
            Var_byte_tipo = Var_byte_par_6
        End If

        ' mostro il tipo di periferica

        Var_stringa_1 = converti_tipo_periferica_stringa(Var_byte_tipo)
        ' The type name is computed once for Label_1 and once more into Var_stringa_1, which then
        ' chooses the decoding branch below.
        Label_1_Parametro = "Tipo: " & converti_tipo_periferica_stringa(Var_byte_tipo)

        ' Each Case is a type name. The same byte can mean different things in different branches,
        ' so bit positions must be read per branch.
        Select Case Var_stringa_1
            Case "REL1NODO", "REL2NODO"
                ' Byte 3 bits 2 to 5 are inputs 1 to 4, each shifted down and masked to 0 or 1.
                ' For example, byte 3 = 21 (binary 10101) gives input 1 and input 3 alarmed,
                ' inputs 2 and 4 at rest, and relay bit 0 set.
                Var_byte_conv = Var_byte_par_3 >> 2
                Var_byte_conv = Var_byte_conv And 1

                If Var_byte_conv = 1 Then
                    Label_3_Parametro = "Ingresso 1 - Allarmato"
                Else
                    Label_3_Parametro = "Ingresso 1 - Riposo"
                End If

                Var_byte_conv = Var_byte_par_3 >> 3
                Var_byte_conv = Var_byte_conv And 1

                If Var_byte_conv = 1 Then
                    Label_4_Parametro = "Ingresso 2 - Allarmato"
                Else
                    Label_4_Parametro = "Ingresso 2 - Riposo"
                End If

                Var_byte_conv = Var_byte_par_3 >> 4
                Var_byte_conv = Var_byte_conv And 1

                If Var_byte_conv = 1 Then
                    Label_5_Parametro = "Ingresso 3 - Allarmato"
                Else
                    Label_5_Parametro = "Ingresso 3 - Riposo"
                End If

                Var_byte_conv = Var_byte_par_3 >> 5
                Var_byte_conv = Var_byte_conv And 1

                If Var_byte_conv = 1 Then
                    Label_6_Parametro = "Ingresso 4 - Allarmato"
                Else
                    Label_6_Parametro = "Ingresso 4 - Riposo"
                End If

                ' mostro lo stato del relè 1

                If Var_stringa_1 = "REL1NODO" Then
                    ' REL1NODO reports relay 1 from bit 0. REL2NODO reports relay 2 from bit 1,
                    ' and both write to Label_2.
                    Var_byte_conv = Var_byte_par_3 And 1

                    If Var_byte_conv = 0 Then
                        Label_2_Parametro = "Relè - 1 Spento"
                    Else
                        Label_2_Parametro = "Relè - 1 Acceso"
                    End If
                End If

                ' mostro lo stato del relè 2

                If Var_stringa_1 = "REL2NODO" Then
                    Var_byte_conv = Var_byte_par_3 >> 1
                    Var_byte_conv = Var_byte_conv And 1

                    If Var_byte_conv = 0 Then
                        Label_2_Parametro = "Relè - 2 Spento"
                    Else
                        Label_2_Parametro = "Relè - 2 Acceso"
                    End If
                End If


            Case "REL-02", "REL-04"
                ' The top two bits of byte 3 select one of four button modes, so all four values 0
                ' to 3 are covered.
                Var_byte_conv = Var_byte_par_3 >> 6
                Var_byte_conv = Var_byte_conv And 3

                Select Case Var_byte_conv
                    Case 0
                        Label_3_Parametro = "Pulsante/NA Abilità Rele"
                    Case 1
                        Label_3_Parametro = "Pulsante/NC Abilità Rele"
                    Case 2
                        Label_3_Parametro = "Pulsante Invia Azione"
                    Case 3
                        Label_3_Parametro = "Pulsante Bloccato"
                End Select

                ' The low nibble of byte 3 and all of byte 4 form a 12-bit reading. The literal
                ' 256 is an Integer, so the product widens instead of overflowing a Byte. That
                ' reading is scaled by 5/1024 to volts, then the 2.5 V midpoint is subtracted and
                ' the result multiplied by 10 for amps. Example: nibble 2 and byte 4 = 0 give 512,
                ' which is 2.50 V and 0.00 A.
                Var_byte_conv = Var_byte_par_3 And 15

                Var_double_conv = (Var_byte_conv * 256) + Var_byte_par_4
                Var_double_conv = (Var_double_conv * 5) / 1024

                Label_5_Parametro = Format(Var_double_conv, "0.00") & " Digitale"

                Var_double_conv = (Var_double_conv - 2.5) * 10
                Label_6_Parametro = Format(Var_double_conv, "0.00") & " A"


                ' Byte 5 bit 0 is the output state here and in REL-08 and LUX-02.
                Var_byte_conv = Var_byte_par_5 And 1

                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Spento"
                Else
                    Label_2_Parametro = "Acceso"
                End If

            Case "REL-08"
                ' REL-08 shows the same button-mode field as REL-02 and REL-04, but it has no
                ' current reading.
                Var_byte_conv = Var_byte_par_3 >> 6
                Var_byte_conv = Var_byte_conv And 3

                Select Case Var_byte_conv
                    Case 0
                        Label_3_Parametro = "Pulsante/NA Abilità Rele"
                    Case 1
                        Label_3_Parametro = "Pulsante/NC Abilità Rele"
                    Case 2
                        Label_3_Parametro = "Pulsante Invia Azione"
                    Case 3
                        Label_3_Parametro = "Pulsante Bloccato"
                End Select

                Var_byte_conv = Var_byte_par_5 And 1

                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Spento"
                Else
                    Label_2_Parametro = "Acceso"
                End If

            Case "LUX-02"
                ' Any non-zero byte 3 counts as True, so the button reads as enabled for every
                ' value except 0.
                If Var_byte_par_3 Then
                    Label_3_Parametro = "Abilitato"
                Else
                    Label_3_Parametro = "Bloccato"
                End If

                ' Byte 4 is a timer in seconds, valid from 1 to 240, and 0 or anything above 240
                ' shows as off. Example: 150 gives 150 \ 60 = 2 and 150 Mod 60 = 30, shown as "2m.
                ' 30sec.".
                If Var_byte_par_4 = 0 Or Var_byte_par_4 > 240 Then
                    Label_4_Parametro = "Timer Off"
                Else
                    Label_4_Parametro = "Timer  " & Format(Var_byte_par_4 \ 60, "") & "m. " & Format(Var_byte_par_4 Mod 60, "") & "sec."
                End If

                Var_byte_conv = Var_byte_par_5 And 1

                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Spento"
                Else
                    Label_2_Parametro = "Acceso"
                End If


            Case "LUX-DIM"
                ' The low nibble of byte 5 is the dimmer level. Value 1 is OFF and values 2 to 10
                ' are fixed percentages. Values 0 and 11 to 15 show "---".
                Var_byte_conv = Var_byte_par_5 And 15
                Select Case Var_byte_conv
                    Case 1
                        Label_2_Parametro = "OFF"
                    Case 2
                        Label_2_Parametro = "15%"
                    Case 3
                        Label_2_Parametro = "25%"
                    Case 4
                        Label_2_Parametro = "40%"
                    Case 5
                        Label_2_Parametro = "50%"
                    Case 6
                        Label_2_Parametro = "60%"
                    Case 7
                        Label_2_Parametro = "70%"
                    Case 8
                        Label_2_Parametro = "80%"
                    Case 9
                        Label_2_Parametro = "90%"
                    Case 10
                        Label_2_Parametro = "100%"
                    Case Else
                        Label_2_Parametro = "---"
                End Select


            Case "IN-06"


                ' mostro se cortocircuitati in ingresso TEMP

                Var_byte_conv = Var_byte_par_3

                ' Byte 3 selects the input mode. Value 255 is digital, with the input state in
                ' byte 5 bit 0. Value 1 is temperature, with whole and decimal parts in bytes 4
                ' and 5 joined by a comma, so 21 and 5 show "21,5°". Value 0 is 4/20, with bytes 4
                ' and 5 as a 16-bit reading scaled by 5/1024, so 2 and 0 give 512 and then 2.5 V.
                Select Case Var_byte_conv

                    Case 255
                        Label_2_Parametro = "Digitale"

                        Var_by = Var_byte_par_5 And 1
                        If Var_by = 0 Then
                            Label_3_Parametro = "Input: Close"
                        Else
                            Label_3_Parametro = "Input: Open"
                        End If

                    Case 1
                        Label_2_Parametro = "Temperatura"
                        Label_3_Parametro = Var_byte_par_4.ToString & "," & Var_byte_par_5.ToString & "°"
                    Case 0
                        Label_2_Parametro = "Tecnico 4/20"
                        Label_3_Parametro = (((((((Var_byte_par_4 * 256) + Var_byte_par_5) * 5) / 1024)).ToString & " V"))

                    Case Else
                        Label_2_Parametro = "---"
                End Select

            Case "IN05-TC"

                ' Only the digital mode (byte 3 = 255) is decoded for this type. Every other value
                ' shows "---".
                Select Case Var_byte_par_3
                    Case 255
                        Label_2_Parametro = "Digitale"

                        ' mostro in e in OUT 1 2 3 4 e mostro la temp

                        Var_by = Var_byte_par_5 And 1
                        If Var_by = 0 Then
                            Label_3_Parametro = "Input: Close"
                        Else
                            Label_3_Parametro = "Input: Open"
                        End If

                    Case Else
                        Label_2_Parametro = "---"
                End Select


            Case "AUT-TAP"


                ' mostro lo stato della tapparella

                Var_byte_conv = Var_byte_par_5 And 15
                ' The low nibble of byte 5 is the shutter state, from 0 to 5. Values 6 to 15 match
                ' no Case and leave Label_2 as the caller passed it.
                Select Case Var_byte_conv
                    Case 0
                        Label_2_Parametro = "Attuatore CHIUSO"
                    Case 1
                        Label_2_Parametro = "In APERTURA"
                    Case 2
                        Label_2_Parametro = "APERTO Parziale"
                    Case 3
                        Label_2_Parametro = "Attuatore APERTO"
                    Case 4
                        Label_2_Parametro = "In CHIUSURA"
                    Case 5
                        Label_2_Parametro = "CHIUSA Parziale"
                End Select

                ' mostro se il pulsante nella tapparlla è abilitato

                Var_byte_conv = Var_byte_par_5 And 240
                ' Any non-zero value in the high nibble of byte 5 means the shutter's button is
                ' enabled.
                Var_byte_conv = Var_byte_conv >> 4
                If Var_byte_conv = 0 Then
                    Label_3_Parametro = "Pulsante Bloccato"
                Else
                    Label_3_Parametro = "Pulsante Abilitato"
                End If

                ' attenzione non visuallizzo gli ingressi ADC nella versione 4 nella periferica e visualizzati nel termostato

                Label_4_Parametro = "---"
                Label_5_Parametro = "---"


            Case "AUT-PS" ' basculante - serrande

                ' Only the values 0, 2 and 4 of the low three bits of byte 5 have text. Other
                ' values leave Label_2 unchanged.
                Var_byte_conv = Var_byte_par_5 And 7

                Select Case Var_byte_conv
                    Case 0
                        Label_2_Parametro = "Attuatore CHIUSO"
                    Case 2
                        Label_2_Parametro = "Attuatore APERTO"
                    Case 4
                        Label_2_Parametro = "Attuatore BASCULATO"
                End Select


                Label_3_Parametro = "---" 'Label 3
                Label_4_Parametro = "---"
                Label_5_Parametro = "---"

            Case "CLIMA-03"

                ' set temp nel livello 2
                ' mostro il livello di TSetting Livello 2
                ' byte 3
                Var_byte_conv = Var_byte_par_3 And 15
                ' The low nibble of byte 3 is the setpoint offset. Values 0 to 12 map to 18 to 30
                ' °C and 15 means off. Values 13 and 14 match no Case and leave Label_2 unchanged.
                Select Case Var_byte_conv
                    Case 0 To 12
                        Var_byte_conv = Var_byte_conv + 18
                        Label_2_Parametro = "Set " & Var_byte_conv.ToString & "°C"
                    Case 15
                        Label_2_Parametro = "Set OFF"
                End Select

                ' byte 3
                Var_byte_conv = Var_byte_par_3 And 16
                ' Byte 3 bit 4 is the season flag: 0 is summer ("Estate") and 1 is winter
                ' ("Inverno").
                Var_byte_conv = Var_byte_conv >> 4
                If Var_byte_conv = 0 Then
                    Label_3_Parametro = "Estate"
                Else
                    Label_3_Parametro = "Inverno"
                End If

                ' mostro lo stato X della calpeda
                ' byte 3
                Var_byte_conv = Var_byte_par_3 And 224
                ' Byte 3 bits 5 to 7 give the fan speed: 0 is off, 1 to 3 are speeds and 4 is
                ' auto. Values 5 to 7 leave Label_4 unchanged.
                Var_byte_conv = Var_byte_conv >> 5
                Select Case Var_byte_conv
                    Case 0
                        Label_4_Parametro = "OFF"
                    Case 1 To 3
                        Label_4_Parametro = "Fan-" & Var_byte_conv.ToString
                    Case 4
                        Label_4_Parametro = "Fan-A"
                End Select


                ' byte 4  MSB 4 bit + 2 MSB 10
                ' mostro la temp del termometro
                ' mostro la temperatura
                ' byte 4 MSB 4 bit
                Var_byte_conv_4 = Var_byte_par_4 And 240
                ' The temperature is a 6-bit value. The high nibble of byte 4 supplies bits 0 to
                ' 3, and byte 5 bits 0 to 1 are shifted up to bits 4 to 5. Example: byte 4 = 80
                ' (nibble 5) and byte 5 = 1 give 5 Or 16 = 21 °C. The range is 0 to 63.
                Var_byte_conv_4 = Var_byte_conv_4 >> 4
                Var_byte_conv_5 = Var_byte_par_5 And 3
                Var_byte_conv_5 = Var_byte_conv_5 << 4

                Var_byte_conv = Var_byte_conv_4 Or Var_byte_conv_5


                Label_5_Parametro = "T " & Var_byte_conv.ToString & "°C"

                ' byte 5 3 bit 0x07
                ' mostro lo stato del motore 0x08
                If Var_byte_par_5 And 8 Then
                    ' Byte 5 bit 3 is the motor flag. Any non-zero result of the And counts as
                    ' True.
                    Label_6_Parametro = "Motore ON"
                Else
                    Label_6_Parametro = "Motore OFF"
                End If

            Case "GRADO"

                ' Var_stringa_2 collects the programmed time text and Var_stringa_3 the fan text.
                ' Both start empty, so a fan index from 29 to 31 leaves the fan part of Label_4
                ' blank.
                Var_stringa_2 = "" ' variabile menu e nome timer
                Var_stringa_3 = "" ' variabile stringa fan

                ' byte 3
                Var_byte_conv = Var_byte_par_3 And 15

                Select Case Var_byte_conv
                    Case 0 To 12
                        ' The setpoint and season are decoded the same way as in CLIMA-03.
                        Var_byte_conv = Var_byte_conv + 18
                        Label_2_Parametro = "Set " & Var_byte_conv.ToString & "°C "
                    Case 15
                        Label_2_Parametro = "Set OFF" ' in value 13 14
                End Select

                ' byte 3
                Var_byte_conv = Var_byte_par_3 And 16
                Var_byte_conv = Var_byte_conv >> 4
                If Var_byte_conv = 0 Then
                    Label_3_Parametro = "Estate"
                Else
                    Label_3_Parametro = "Inverno"
                End If

                '--------byte 3 e 4
                Var_byte_conv = Var_byte_par_3 And 224
                ' The fan index has five bits. Byte 3 bits 5 to 7 give bits 0 to 2, and byte 4
                ' bits 0 to 1 are shifted up to bits 3 to 4, giving 0 to 31.
                Var_byte_conv = Var_byte_conv >> 5

                Var_byte_conv_4 = Var_byte_par_4 And 3
                Var_byte_conv_4 = Var_byte_conv_4 << 3

                Var_byte_conv_7 = Var_byte_conv Or Var_byte_conv_4
                '-----------------------------------------------------------------


                ' evito l error in compile
                Label_7_Parametro = "Porta Chiusa"

                ' Label_7 starts as the closed-door text. Each of cases 0 to 28 switches it to
                ' open when byte 5 bit 2 is set. Label_7 is later joined into Label_4 as well as
                ' being returned on its own.
                Select Case Var_byte_conv_7
                    Case 0 '--stringa fan

                        Var_stringa_3 = "OFF"
                        ' byte 5 bit 2
                        If (Var_byte_par_5 And 4) Then
                            Label_7_Parametro = "Porta Aperta"
                        End If

                    Case 1 To 3  '-- stringa fan

                        Var_stringa_3 = "Fan-" & Var_byte_conv_7.ToString

                        If Var_byte_par_5 And 4 Then
                            Label_7_Parametro = "Porta Aperta"
                        End If

                    Case 4  ' stringa fan

                        Var_stringa_3 = "Fan-A"

                        If Var_byte_par_5 And 4 Then
                            Label_7_Parametro = "Porta Aperta"
                        End If




                    Case 5 To 28 ' scale programmate  stringa Fan

                        ' Indexes 5 to 28 are programmed slots. Index minus 5 is an hour from 0 to
                        ' 23, which chooses the phase name and the "Set Ora" text. Example: byte 3
                        ' = 224 and byte 4 = 6 give 7 Or 16 = 23, so hour 18 and "F2 Economy".
                        Var_stringa_3 = "Fan-P"

                        If Var_byte_par_5 And 4 Then
                            Label_7_Parametro = "Porta Aperta"
                        End If

                        ' stringa phase name-----------------------------------------------
                        Select Case (Var_byte_conv_7 - 5)
                            Case 0, 1, 2, 3, 4, 5
                                Label_8_Parametro = "F1 Confort"
                            Case 6, 7
                                Label_8_Parametro = "F2 Economy"
                            Case 8, 9, 10, 11
                                Label_8_Parametro = "F1 Confort"
                            Case 12, 13
                                Label_8_Parametro = "F2 Economy"
                            Case 14, 15, 16, 17
                                Label_8_Parametro = "F1 Confort"
                            Case 18, 19
                                Label_8_Parametro = "F2 Economy"
                            Case 20, 21
                                Label_8_Parametro = "F3 Serale"
                            Case Else
                                Label_8_Parametro = "F1 Confort" ' non copre tutti i casi
                        End Select
                        '-------------------------------------------------------------------------------------

                        ' stringa ora
                        '-----------------------------------------------------------------------------------

                        If (Var_byte_conv_7 - 5) < 10 Then
                            ' Hours below 10 get a leading zero, so hour 7 becomes "07".
                            var_stringa_2 = "0" & (Var_byte_conv_7 - 5)
                        Else
                            var_stringa_2 = (Var_byte_conv_7 - 5)
                        End If
                        ' byte 4 bit 3 e 2
                        Var_byte_conv_3 = Var_byte_par_4 And 12
                        ' Byte 4 bits 2 to 3 pick the quarter hour. In the earlier example, byte 4
                        ' = 6 gives (6 And 12) >> 2 = 1, so the time reads "18:15".
                        Var_byte_conv_3 = Var_byte_conv_3 >> 2
                        Select Case Var_byte_conv_3
                            Case 0
                                var_stringa_2 += ":00"
                            Case 1
                                var_stringa_2 += ":15"
                            Case 2
                                var_stringa_2 += ":30"
                            Case 3
                                var_stringa_2 += ":45"
                        End Select
                        '---------------------------------------------------------------------------------

                End Select


                ' byte 4  MSB 4bit + 2MSB 10
                ' mostro la temp del termometro
                ' mostro la temperatura

                ' byte 4 MSB 4 bit
                Var_byte_conv_4 = Var_byte_par_4 And 240
                ' The thermometer reading uses the same 6-bit layout as CLIMA-03, so bytes 4 and 5
                ' are shared between the fan index, the quarter hour and the temperature.
                Var_byte_conv_4 = Var_byte_conv_4 >> 4
                ' byte 5 2 bit 0x03
                Var_byte_conv_5 = Var_byte_par_5 And 3
                Var_byte_conv_5 = Var_byte_conv_5 << 4

                Var_byte_conv = Var_byte_conv_4 Or Var_byte_conv_5

                Label_5_Parametro = "T " & Var_byte_conv.ToString & "°C"
                ' byte 5 3 bit 0x07
                ' mostro gli bit - motore - porta

                If Var_byte_par_5 And 8 Then
                    ' Label_4 joins the fan text, the motor state from byte 5 bit 3, and the door
                    ' text held in Label_7.
                    Label_4_Parametro = Var_stringa_3 & " - Motore ON - " & Label_7_Parametro
                Else
                    Label_4_Parametro = Var_stringa_3 & " - Motore OFF - " & Label_7_Parametro
                End If

                ' aggiungo la visualizzazione dello stato di TSetting
                ' test bit 7

                If (Var_byte_par_6 And 128) = 0 Then
                    ' Byte 6 bit 7 is the setpoint lock. That bit is cleared from the type code at
                    ' the top when byte 6 is below 251, but here it is read from the raw byte.
                    Label_2_Parametro &= " - Set Temp.Abilitato"
                Else
                    Label_2_Parametro &= " - Set Temp.Bloccato"
                End If

                ' |                |                  |      |    Ventola    |
                ' | Tasti Abilitati| Set Ora 00:00    |Auto  | Confort       |

                If (Var_byte_par_6 And 64) = 0 Then
                    ' Byte 6 bit 6 is the keypad lock.
                    Label_6_Parametro = "Tasti Abilitati"
                Else
                    Label_6_Parametro = "Tasti Bloccati"
                End If

                If Var_stringa_3 = "Fan-P" Then
                    ' The programmed time and phase are appended only when the fan index fell in 5
                    ' to 28, which is when Var_stringa_3 was set to "Fan-P".
                    Label_6_Parametro &= "     Set Ora " & Var_stringa_2 & "     " & Label_8_Parametro
                End If

            Case "LUX-IR"

                ' byte 3 2bit
                ' set lux senso
                Var_byte_conv = Var_byte_par_3 And 12 ' 00001100
                ' Byte 3 bits 2 to 3 give the sensitivity. Byte 3 bits 0 to 1 and byte 4 form a
                ' 10-bit reading, shown as 100 minus its share of 5 V, so a higher reading gives a
                ' lower percentage. Example: 512 is 2.5 V, shown as 50 %, and 0 is shown as 100 %.
                Var_byte_conv = Var_byte_conv >> 2

                ' label lux sensibilità e lux rilevato
                Select Case Var_byte_conv
                    Case 0
                        Label_3_Parametro = "Set LUX Disattivato"
                    Case 1
                        Label_3_Parametro = "Set LUX Sensibilità Min"
                    Case 2
                        Label_3_Parametro = "Set LUX Sensibilità Med"
                    Case 3
                        Label_3_Parametro = "Set LUX Sensibilità Max"
                End Select

                ' visualizzo anche il param rilevato byte 3 byte 4

                Label_3_Parametro &= "      Lux Rilevato " & Format(Math.Round((((5 - (((Var_byte_par_3 And 3) * 256 + Var_byte_par_4) * 5) / 1024) / 5) * 100)), "") & " %"


                ' byte 3 1bit
                Var_byte_conv = Var_byte_par_3 And 16 '00010000
                ' Byte 3 bit 4 enables or blocks the IR actions.
                Var_byte_conv = Var_byte_conv >> 4

                Select Case Var_byte_conv
                    Case 0
                        Label_6_Parametro = "Azioni IR Bloccate"
                    Case 1
                        Label_6_Parametro = "Azioni IR Abilitate"
                End Select


                ' set timer ir ing label 4
                ' byte 5 8bit

                If Var_byte_par_5 = 0 Or Var_byte_par_5 > 240 Then

                    ' Byte 5 is the IR timer in seconds, valid from 1 to 240, in the same format
                    ' as the LUX-02 timer. The exact "Set IR  Disattivato" text is tested again
                    ' below, so both places must stay identical.
                    Label_4_Parametro = "Set IR  Disattivato"

                Else
                    Label_4_Parametro = "Set IR  Timer  " & Format(Var_byte_par_5 \ 60, "") & "m. " & Format(Var_byte_par_5 Mod 60, "") & "sec."

                End If


                ' set lux giorno notte

                ' 2bit - byte 3
                Var_byte_conv_2 = Var_byte_par_3 And 32
                ' Byte 3 bit 5 is the night flag and bit 6 the day flag. Bit 7, decoded next,
                ' controls the NC button.
                Var_byte_conv_2 = Var_byte_conv_2 >> 5

                ' 1 bit - byte 3
                Var_byte_conv_6 = Var_byte_par_3 And 64
                Var_byte_conv_6 = Var_byte_conv_6 >> 6

                ' 1bit - byte 3
                ' set lux nc
                Var_byte_conv_7 = Var_byte_par_3 And 128

                ' |                      | lux | ir | nc|
                ' |   Set Lux Disattivato|   1 |  0 | 0 |
                ' |   Set Lux Solo Notte |   0 |  1 | 0 |
                ' |   Set Lux Solo Giorno|   1 |  0 | 1 |
                ' |   Set Lux Solo Abilita   1 |  1 | 1 |


                Var_byte_conv_7 = (Var_byte_conv_7 >> 7)

                ' The day and night flags are shown only when the IR timer is off. Day flag 1 with
                ' night flag 0 gives "Solo Giorno", and both set gives "Abilitate". With any
                ' active timer the LUX actions always read as blocked.
                If Label_4_Parametro = "Set IR  Disattivato" Then

                    ' controllo limitato
                    If Var_byte_conv_6 = 0 And Var_byte_conv_2 = 0 Then
                        Label_5_Parametro = "Azioni LUX Bloccate"
                    End If

                    If Var_byte_conv_6 = 0 And Var_byte_conv_2 = 1 Then
                        Label_5_Parametro = "Azioni LUX Solo Notte"
                    End If

                    If Var_byte_conv_6 = 1 And Var_byte_conv_2 = 0 Then
                        Label_5_Parametro = "Azioni LUX Solo Giorno"
                    End If

                    If Var_byte_conv_6 = 1 And Var_byte_conv_2 = 1 Then
                        Label_5_Parametro = "Azioni LUX Abilitate"
                    End If

                Else

                    Label_5_Parametro = "Azioni LUX Bloccate"

                End If


                ' blocco il pulsante NO a seconda del pin nc
                If Var_byte_conv_7 = 0 Then
                    ' Byte 3 bit 7 controls the NC button, and its text is appended to the IR text
                    ' already in Label_6.
                    Label_6_Parametro &= "      Azioni Puls-NC Bloccate"
                Else
                    Label_6_Parametro &= "      Azioni Puls-NC Abilitate"
                End If

                ' byte 6 1bit
                ' rele
                Var_byte_conv = Var_byte_par_6 And 64 '01000000
                ' Byte 6 bit 6 is the relay state and bit 7 the button state, both read from the
                ' raw byte as in GRADO.
                Var_byte_conv = Var_byte_conv >> 6

                Select Case Var_byte_conv
                    Case 0
                        Label_2_Parametro = "Relè Spento"
                    Case 1
                        Label_2_Parametro = "Relè Acceso"
                End Select

                ' byte 6 1bit
                ' pulsante
                Var_byte_conv = Var_byte_par_6 And 128 ' 10000000
                Var_byte_conv = Var_byte_conv >> 7

                Select Case Var_byte_conv
                    Case 0
                        Label_2_Parametro &= "               Pulsante Chiuso"
                    Case 1
                        Label_2_Parametro &= "               Pulsante Aperto"
                End Select '  sono 8 bit

            ' No bytes are decoded for this type, so only Label_1 changes.
            Case "ACCESS"

            Case "LPE-TAG", "LPI-TAG", "LET03-TC"

                ' visualizzazione del numero di badge inserito anche nell'account
                If ((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)) > 1999 Then
                    ' The last badge number has 12 bits: the low nibble of byte 3 times 256, plus
                    ' byte 4. Numbers above 1999 show "---". Example: byte 3 = 3 and byte 4 = 232
                    ' give 768 + 232 = 1000. Byte 3 = 7 and byte 4 = 208 give 2000, which shows
                    ' "---".
                    Label_2_Parametro = "Ultimo Badge usato N.---"
                Else
                    Label_2_Parametro = "Ultimo Badge usato N. " & Format(((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)), "")
                End If


                ' The high nibble of byte 3 selects the profile form, and integer division keeps
                ' it in 0 to 15. With 0, byte 5 alone is the profile and 0 means all profiles.
                ' With 1 to 7 the nibble is a high part added to byte 5, and results above 1999
                ' mean all profiles. With 8 to 15 all profiles are always enabled.
                Select Case Var_byte_par_3 \ &H10


                    Case 0
                        If Var_byte_par_5 = 0 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5), "")
                        End If


                    Case 1 To 7
                        If (Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)) > 1999 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)), "")
                        End If

                    Case 8 To 15
                        Label_3_Parametro = "Tutti Profili Abilitati"

                End Select

                ' Dividing byte 6 by 128 leaves only bit 7, which gives the button state.
                Select Case Var_byte_par_6 \ &H80
                    Case 0
                        Label_4_Parametro = "Pulsante Aperto"
                    Case 1
                        Label_4_Parametro = "Pulsante Chiuso"
                    Case Else
                        Label_4_Parametro = "---"
                End Select


            Case "LP-TAS"
                ' i tas non visuallizzano lo stato del rele

                ' visualizzazione del numero di badge inserito anche nell'account
                If ((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)) > 1999 Then
                    ' Badge and profile fields share the LPE-TAG layout. Only the meaning of byte
                    ' 6 bit 7 differs.
                    Label_2_Parametro = "Ultimo Badge usato N.---"
                Else
                    Label_2_Parametro = "Ultimo Badge usato N. " & Format(((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)), "")
                End If


                Select Case Var_byte_par_3 \ &H10


                    Case 0
                        If Var_byte_par_5 = 0 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5), "")
                        End If


                    Case 1 To 7
                        If (Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)) > 1999 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)), "")
                        End If

                    Case 8 To 15
                        Label_3_Parametro = "Tutti Profili Abilitati"

                End Select

                ' For this type, byte 6 bit 7 tells whether a badge is inserted.
                Select Case Var_byte_par_6 \ &H80
                    Case 0
                        Label_4_Parametro = "Nessun Badge Inserito"
                    Case 1
                        Label_4_Parametro = "Badge Inserito"
                    Case Else
                        Label_4_Parametro = "---"
                End Select

            ' No bytes are decoded for this type, so only Label_1 changes.
            Case "IRIDE"

            Case "LP-COD"
                ' A low nibble of 0 means no associated profile. Nibbles 1 to 6 form profile
                ' nibble × 256 + byte 4, so nibble 1 with byte 4 = 44 gives 300. Nibbles 7 to 15
                ' show "---".
                Var_byte_conv = Var_byte_par_3 And 15
                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Profilo Utente non ASSOCIATO"
                Else
                    If Var_byte_conv < 7 Then
                        Label_2_Parametro = "Profilo Utente Associato N. " & Format((Var_byte_conv * 256) + Var_byte_par_4, "")
                    Else
                        Label_2_Parametro = "Profilo Utente Associato N. ---"
                    End If
                End If

                Var_byte_conv = Var_byte_par_3 >> 4
                ' The last profile used is the high nibble of byte 3 times 256, plus byte 5.
                ' Values above 1999 show "---".
                If Var_byte_par_5 + (Var_byte_conv * 256) > 1999 Then
                    Label_3_Parametro = "Ultimo Profilo Utente usato N.---"
                Else
                    Label_3_Parametro = "Ultimo Profilo Utente usato N. " & Format((Var_byte_par_5 + (Var_byte_conv * 256)), "")
                End If


            Case "LET06-TC"
                ' The associated and last-used profile are decoded the same way as in LP-COD.
                Var_byte_conv = Var_byte_par_3 And 15

                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Profilo Utente non ASSOCIATO"
                Else
                    If Var_byte_conv < 7 Then
                        Label_2_Parametro = "Profilo Utente Associato N. " & Format((Var_byte_conv * 256) + Var_byte_par_4, "")
                    Else
                        Label_2_Parametro = "Profilo Utente Associato N. ---"
                    End If
                End If

                Var_byte_conv = Var_byte_par_3 >> 4
                If Var_byte_par_5 + (Var_byte_conv * 256) > 1999 Then
                    Label_3_Parametro = "Ultimo Profilo Utente usato N.---"
                Else
                    Label_3_Parametro = "Ultimo Profilo Utente usato N. " & Format((Var_byte_par_5 + (Var_byte_conv * 256)), "")
                End If


                ' ----------------------------------------
                ' visualizzazione del numero di badge inserito anche nell'account
                If ((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)) > 1999 Then
                    ' Badge, profile and button fields are decoded the same way as in LPE-TAG, and
                    ' they write to Label_2, Label_3 and Label_4.
                    Label_2_Parametro = "Ultimo Badge usato N.---"
                Else
                    Label_2_Parametro = "Ultimo Badge usato N. " & Format(((Var_byte_par_4) + ((Var_byte_par_3 And 15) * 256)), "")
                End If


                Select Case Var_byte_par_3 \ &H10


                    Case 0
                        If Var_byte_par_5 = 0 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5), "")
                        End If


                    Case 1 To 7
                        If (Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)) > 1999 Then
                            Label_3_Parametro = "Tutti Profili Abilitati"
                        Else
                            Label_3_Parametro = "Solo Profilo Utente N. " & Format((Var_byte_par_5 + ((Var_byte_par_3 \ 16) * 256)), "")
                        End If

                    Case 8 To 15
                        Label_3_Parametro = "Tutti Profili Abilitati"

                End Select

                Select Case Var_byte_par_6 \ &H80
                    Case 0
                        Label_4_Parametro = "Pulsante Aperto"
                    Case 1
                        Label_4_Parametro = "Pulsante Chiuso"
                    Case Else
                        Label_4_Parametro = "---"
                End Select


            Case "SIC-ELMO"
                ' mostro lo stato dell allarme

                Var_byte_conv = Var_byte_par_5 And 1
                ' Byte 5 bit 0 is the alarm input state.
                If Var_byte_conv = 0 Then
                    Label_2_Parametro = "Input: Close"
                Else
                    Label_2_Parametro = "Input: Open"
                End If


            Case "GSMVOX", "PABX"


                ' Byte 3 sets the output mode: 0 is bistable and 1 impulsive. Other values leave
                ' Label_2 unchanged.
                Select Case Var_byte_par_3
                    Case 0
                        Label_2_Parametro = "OUT-Bistabile"
                    Case 1
                        Label_2_Parametro = "OUT-Impulsiva"
                End Select

                ' Only the exact value 1 in byte 4 enables calling. Byte 5 is the relay, where any
                ' non-zero value reads as on.
                If Var_byte_par_4 = 1 Then
                    Label_3_Parametro = "OUT-Abilita Chiamata"
                Else
                    Label_3_Parametro = "OUT-Disabilitata Chiamata"
                End If


                If Var_byte_par_5 = 0 Then
                    Label_4_Parametro = "Relè Spento"
                Else
                    Label_4_Parametro = "Relè Acceso"
                End If

            Case "AKITA08"


                ' Besides 0 (bistable), 1 (impulsive) and 250 (following S1 to S4), every other
                ' byte 3 value is shown as an output timer in seconds. For example, 30 gives
                ' "OUT-Timer-30 sec".
                Select Case Var_byte_par_3
                    Case 0
                        Label_2_Parametro = "OUT-Bistabile"
                    Case 1
                        Label_2_Parametro = "OUT-Impulsiva"
                    Case 250
                        Label_2_Parametro = "OUT-Segue S1-S2-S3-S4"
                    Case Else
                        Label_2_Parametro = "OUT-Timer-" & Format((Var_byte_par_3), "") & " sec"
                End Select

                If Var_byte_par_4 = 1 Then
                    Label_3_Parametro = "OUT-Abilita Chiamata"
                Else
                    Label_3_Parametro = "OUT-Disabilitata Chiamata"
                End If

                If Var_byte_par_5 = 0 Then
                    Label_4_Parametro = "Relè Spento"
                Else
                    Label_4_Parametro = "Relè Acceso"
                End If


            Case "F-PRINT"


            ' Unknown type names decode nothing and leave Labels 2 to 8 untouched.
            Case Else

        End Select

' Both the normal path and the error handler leave through this label.
esci:
        Exit Sub

gesisce_errore:


        ' The error text is shown in a message box, and Resume then clears the error and exits
        ' without raising it further.
        MsgBox(Err.Description)
        Resume esci

    End Sub

    ''' <summary>
    ''' Maps a scenario-action category name to a code from 0 to 4.
    ''' </summary>
    Public Function converti_tipo_azione_scenario_value(ByVal tipo_a_s As String) As Byte

        ' The name must equal one of the five listed strings exactly. Any other value, including
        ' an empty string or Nothing, falls through the Select to the final Return 255.
        Select Case tipo_a_s
            Case "Luce"
                Return 0
            Case "Clima"
                Return 1
            Case "Sicurezza"
                Return 2
            Case "Automazione"
                Return 3
            Case "Tecnologico"
                Return 4
        End Select

        ' errore non si capisce il tipo
        Return 255

    End Function

End Module
