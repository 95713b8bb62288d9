' Maps peripheral type codes to a base family and decides which codes may be polled, and decodes a
' status frame held in Var_instring into module-level state. The decoded state is the panel model
' name, three 64-entry input arrays (alarm, alarm memory, excluded), alarm and memory flags, eight
' sector flags and mains, battery and tamper fault flags. The node and master decoders do the same
' work, but the master frame carries each field two bytes later, and ET8PLUS has a different model
' code in each. Var_instring must be filled before a decoder is called, and callers read the
' shared arrays and flags afterwards.
Option Strict Off
Option Explicit On

Partial Module Modulo

    ''' <summary>
    ''' Folds suffixed variants into their base family code by exact match, for example "REL-08-I5"
    ''' to "REL-08", "GSM-SMS" to "GSMVOX" and "LP-TASSC" to "LP-TAS". Any code not listed, an empty
    ''' string included, returns an empty string.
    ''' </summary>
    Public Function Periferica_principale(ByVal tipo_p As String) As String

        Select Case tipo_p

            Case "REL1NODO"
                Periferica_principale = "REL1NODO"
            Case "REL2NODO"
                Periferica_principale = "REL2NODO"
            Case "REL-02"
                Periferica_principale = "REL-02"
            Case "REL-02-I1"
                Periferica_principale = "REL-02"
            Case "REL-02-I2"
                Periferica_principale = "REL-02"

            Case "REL-04"
                Periferica_principale = "REL-04"

            Case "REL-08"
                Periferica_principale = "REL-08"
            Case "REL-08-I1"
                Periferica_principale = "REL-08"
            Case "REL-08-I2"
                Periferica_principale = "REL-08"
            Case "REL-08-I3"
                Periferica_principale = "REL-08"
            Case "REL-08-I4"
                Periferica_principale = "REL-08"
            Case "REL-08-I5"
                Periferica_principale = "REL-08"
            Case "REL-08-I6"
                Periferica_principale = "REL-08"
            Case "REL-08-I7"
                Periferica_principale = "REL-08"
            Case "REL-08-I8"
                Periferica_principale = "REL-08"

            Case "AUT-TAP"
                Periferica_principale = "AUT-TAP"
            Case "AUT-TAP-I1"
                Periferica_principale = "AUT-TAP"
            Case "AUT-TAP-I2"
                Periferica_principale = "AUT-TAP"
            Case "AUT-PS"
                Periferica_principale = "AUT-PS"
            Case "AUT-PS-A2"
                Periferica_principale = "AUT-PS"

            Case "SIC-ELMO"
                Periferica_principale = "SIC-ELMO"
            Case "SIC-ELMO-I"
                Periferica_principale = "SIC-ELMO"
            Case "SIC-ELMO-C"
                Periferica_principale = "SIC-ELMO"

            Case "F-PRINT"
                Periferica_principale = "F-PRINT"

            Case "LPE-TAG"
                Periferica_principale = "LPE-TAG"
            Case "LPE-TAG-I1"
                Periferica_principale = "LPE-TAG"
            Case "LPI-TAG"
                Periferica_principale = "LPI-TAG"
            Case "LPI-TAG-I1"
                Periferica_principale = "LPI-TAG"

            Case "ACCESS"
                Periferica_principale = "ACCESS"

            Case "LP-TAS"
                Periferica_principale = "LP-TAS"
            Case "LP-TASSC"
                Periferica_principale = "LP-TAS"

            Case "IRIDE"
                Periferica_principale = "IRIDE"

            Case "LP-COD"
                Periferica_principale = "LP-COD"

            Case "LET03-TC"
                Periferica_principale = "LET03-TC"
            Case "LET03-TC-I1"
                Periferica_principale = "LET03-TC"

            Case "LET06-TC"
                Periferica_principale = "LET06-TC"
            Case "LET06-TC-I1"
                Periferica_principale = "LET06-TC"

            Case "LUX-02"
                Periferica_principale = "LUX-02"

            ' All four LUX-IR-S0 to S3 variants and the bare "LUX-IR" code give the same family.
            Case "LUX-IR-S0"
                Periferica_principale = "LUX-IR"
            Case "LUX-IR-S1"
                Periferica_principale = "LUX-IR"
            Case "LUX-IR-S2"
                Periferica_principale = "LUX-IR"
            Case "LUX-IR-S3"
                Periferica_principale = "LUX-IR"
            Case "LUX-IR"
                Periferica_principale = "LUX-IR"

            Case "LUX-DIM"
                Periferica_principale = "LUX-DIM"

            Case "IN-06"
                Periferica_principale = "IN-06"

            Case "IN05-TC"
                Periferica_principale = "IN05-TC"

            Case "CLIMA-03"
                Periferica_principale = "CLIMA-03"

            Case "GRADO"
                Periferica_principale = "GRADO"

            Case "PABX"
                Periferica_principale = "PABX"
            Case "PABX-U"
                Periferica_principale = "PABX"

            Case "GSMVOX"
                Periferica_principale = "GSMVOX"
            Case "GSM-SMS"
                Periferica_principale = "GSMVOX"
            Case "GSM-U"
                Periferica_principale = "GSMVOX"

            Case "AKITA08"
                Periferica_principale = "AKITA08"
            Case "AKITA08-SMS"
                Periferica_principale = "AKITA08"
            Case "AKITA08-U"
                Periferica_principale = "AKITA08"
            ' An empty result marks a code with no known family.
            Case Else
                Periferica_principale = ""
        End Select

    End Function
    ''' <summary>
    ''' Returns False for the codes listed below and True for everything else, unknown codes
    ''' included. A base family such as "REL-08" can therefore be queried, while its "-I1" to "-I8"
    ''' variants cannot.
    ''' </summary>
    Public Function Consenti_Interogazzione_Periferica(ByVal tipo_p As String) As Boolean

        Select Case tipo_p

            Case "REL-02-I1"
                Consenti_Interogazzione_Periferica = False
            Case "REL-02-I2"
                Consenti_Interogazzione_Periferica = False

            Case "REL-08-I1"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I2"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I3"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I4"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I5"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I6"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I7"
                Consenti_Interogazzione_Periferica = False
            Case "REL-08-I8"
                Consenti_Interogazzione_Periferica = False

            Case "AUT-TAP-I1"
                Consenti_Interogazzione_Periferica = False
            Case "AUT-TAP-I2"
                Consenti_Interogazzione_Periferica = False
            Case "AUT-PS-A2"
                Consenti_Interogazzione_Periferica = False

            Case "LET03-TC-I1"
                Consenti_Interogazzione_Periferica = False

            Case "LET06-TC-I1"
                Consenti_Interogazzione_Periferica = False

            ' One case covers three codes. "LP-TAG-I1" appears only here and gets no family from
            ' Periferica_principale.
            Case "LP-TAG-I1", "LPE-TAG-I1", "LPI-TAG-I1"
                Consenti_Interogazzione_Periferica = False

            Case "LP-TASSC"
                Consenti_Interogazzione_Periferica = False

            Case "AKITA08-SMS"
                Consenti_Interogazzione_Periferica = False
            Case "GSM-SMS"
                Consenti_Interogazzione_Periferica = False

            ' The bare PABX and GSMVOX codes are refused. "PABX-U" and "GSM-U" are not listed, so
            ' they reach Case Else and return True.
            Case "PABX"
                Consenti_Interogazzione_Periferica = False
            Case "GSMVOX"
                Consenti_Interogazzione_Periferica = False

            Case "LUX-IR-S0"
                Consenti_Interogazzione_Periferica = False
            Case "LUX-IR-S1"
                Consenti_Interogazzione_Periferica = False
            Case "LUX-IR-S2"
                Consenti_Interogazzione_Periferica = False
            Case "LUX-IR-S3"
                Consenti_Interogazzione_Periferica = False
            ' The default is True, so a new code is polled unless it is added above.
            Case Else
                Consenti_Interogazzione_Periferica = True
        End Select

    End Function
    ''' <summary>
    ''' Decodes the node-format frame. The model name goes back through ByRef Tipo_centrale, and
    ''' every other result is written to shared state. Var_instring must hold at least 35 bytes,
    ''' because index 34 is the highest one read.
    ''' </summary>
    Public Sub mostra_parametri_dati_elmo_nodo(ByRef Tipo_centrale As String)
        Dim tmp As ULong
        Dim i As Integer
        Dim j As Integer
        Dim Punto As Boolean
        Dim Dato As Byte

        On Error GoTo Aggancio_err

        ' Byte 3 is the model code. ET8PLUS is code 16 in this format, and unlisted codes give
        ' "----".
        Select Case Var_instring(3)
            Case 0
                Tipo_centrale = "ELIOS"
            Case 1
                Tipo_centrale = "PREGIO"
            Case 2
                Tipo_centrale = "ETR100"
            Case 3
                Tipo_centrale = "NET5"
            Case 4
                Tipo_centrale = "NET8/32"
            Case 5
                Tipo_centrale = "VILLEGGIO"
            Case 16
                Tipo_centrale = "ET8PLUS"
            Case 100
                Tipo_centrale = "AKITA08"
            Case Else
                Tipo_centrale = "----"
        End Select


        ' Reads three consecutive 8-byte big-endian blocks: bytes 4 to 11 for alarm state, 12 to
        ' 19 for alarm memory and 20 to 27 for exclusions.
        For j = 0 To 2

            ' The lowest-index byte is the most significant and is weighted by 256^7. Each product
            ' starts from a ULong, so even 255 times 256^7 fits without overflow.
            tmp = (CType(Var_instring(11 + j * 8), ULong)) + _
            (CType(Var_instring(10 + j * 8), ULong) * 256) + _
            (CType(Var_instring(09 + j * 8), ULong) * 256 * 256) + _
            (CType(Var_instring(08 + j * 8), ULong) * 256 * 256 * 256) + _
            (CType(Var_instring(07 + j * 8), ULong) * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(06 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(05 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(04 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256 * 256 * 256)

            ' Takes bits from the least significant end and stores bit i at index 63 - i, so input
            ' k is bit (7 - k Mod 8) of byte 4 + k \ 8. For example, 0x80 in byte 4 sets index 0,
            ' and 0x01 in byte 11 sets index 63.
            For i = 0 To 63
                If (tmp Mod 2) = 0 Then
                    Punto = False
                Else
                    Punto = True
                End If

                ' Integer division acts as a right shift, and after 64 passes tmp is zero.
                tmp = tmp \ 2

                Select Case (j)
                    Case 0  'ingressi in allarme
                        Ingressi_All_stato(63 - i) = Punto
                    Case 1  'ingressi con memoria allarme
                        Ingressi_All_memoria(63 - i) = Punto

                    Case 2  'ingressi esclusi
                        Ingressi_All_esclusi(63 - i) = Punto
                End Select

            Next i
        Next j

        ' In byte 28, bit 0 is the general alarm and bit 1 is the tamper alarm. Each flag is
        ' cleared first, so it reflects only the current frame.
        Dato = (Var_instring(28)) And &H1
        Out_Allarme_generale = False
        If (Dato <> 0) Then Out_Allarme_generale = True

        Dato = (Var_instring(28)) And &H2
        Out_Allarme_manomissione = False
        If (Dato <> 0) Then Out_Allarme_manomissione = True

        ' Byte 29 has the same bit layout, for the alarm-memory flags.
        Dato = (Var_instring(29)) And &H1
        Out_memAllarme_generale = False
        If (Dato <> 0) Then Out_memAllarme_generale = True

        Dato = (Var_instring(29)) And &H2
        Out_memAllarme_manomissione = False
        If (Dato <> 0) Then Out_memAllarme_manomissione = True

        ' Byte 30 holds the eight sectors, with bit 0 at index 7 and bit 7 at index 0. For
        ' example, 0x81 sets indices 0 and 7.
        tmp = Var_instring(30)
        For i = 0 To 7
            If (tmp Mod 2) = 0 Then
                Settori_inseriti(7 - i) = False
            Else
                Settori_inseriti(7 - i) = True
            End If

            ' For a byte value, the floating division followed by Int gives the same result as the
            ' integer shift used above.
            tmp = Int(tmp / 2)
        Next i

        ' In byte 34, bits 0, 1 and 2 are the mains, battery and tamper faults. Bytes 31 to 33 are
        ' not read.
        Dato = (Var_instring(34)) And &H1
        Anomalie_Rete = False
        If (Dato <> 0) Then Anomalie_Rete = True

        Dato = (Var_instring(34)) And &H2
        Anomalie_Batteria = False
        If (Dato <> 0) Then Anomalie_Batteria = True

        Dato = (Var_instring(34)) And &H4
        Anomalie_Tamper = False
        If (Dato <> 0) Then Anomalie_Tamper = True

Aggancio_end:
        Exit Sub
' Any runtime error, such as a frame that is too short, is shown in a message box and ends the
' sub. Values written before the error keep their new contents, and the rest keep their old ones.
Aggancio_err:
        MsgBox(Err.Description)
        Resume Aggancio_end
    End Sub
    ''' <summary>
    ''' Decodes the master-format frame. It uses the same layout as the node decoder, shifted two
    ''' bytes later, so Var_instring must hold at least 37 bytes.
    ''' </summary>
    Public Sub mostra_parametri_dati_elmo_master(ByRef Tipo_centrale As String)
        Dim tmp As ULong
        Dim i As Integer
        Dim j As Integer
        Dim Punto As Boolean
        Dim Dato As Byte

        On Error GoTo Aggancio_err

        ' Byte 5 is the model code. ET8PLUS is code 10 in this format, not 16 as in the node
        ' frame.
        Select Case Var_instring(5)
            Case 0
                Tipo_centrale = "ELIOS"
            Case 1
                Tipo_centrale = "PREGIO"
            Case 2
                Tipo_centrale = "ETR100"
            Case 3
                Tipo_centrale = "NET5"
            Case 4
                Tipo_centrale = "NET8/32"
            Case 5
                Tipo_centrale = "VILLEGGIO"
            Case 10
                Tipo_centrale = "ET8PLUS"
            Case 100
                Tipo_centrale = "AKITA08"
            Case Else
                Tipo_centrale = "----"
        End Select


        ' The three 64-bit blocks sit at bytes 6 to 13, 14 to 21 and 22 to 29, with the same
        ' bit-to-index mapping as in the node decoder. For example, 0x80 in byte 6 sets index 0.
        For j = 0 To 2

            tmp = (CType(Var_instring(13 + j * 8), ULong)) + _
            (CType(Var_instring(12 + j * 8), ULong) * 256) + _
            (CType(Var_instring(11 + j * 8), ULong) * 256 * 256) + _
            (CType(Var_instring(10 + j * 8), ULong) * 256 * 256 * 256) + _
            (CType(Var_instring(09 + j * 8), ULong) * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(08 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(07 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256 * 256) + _
            (CType(Var_instring(06 + j * 8), ULong) * 256 * 256 * 256 * 256 * 256 * 256 * 256)
            For i = 0 To 63
                If (tmp Mod 2) = 0 Then
                    Punto = False
                Else
                    Punto = True
                End If

                tmp = tmp \ 2

                Select Case (j)
                    Case 0  'ingressi in allarme
                        Ingressi_All_stato(63 - i) = Punto
                    Case 1  'ingressi con memoria allarme
                        Ingressi_All_memoria(63 - i) = Punto
                    Case 2  'ingressi esclusi
                        Ingressi_All_esclusi(63 - i) = Punto
                End Select

            Next i
        Next j

        ' Byte 30 holds the general and tamper alarm flags, and byte 31 holds their memory flags.
        Dato = (Var_instring(30)) And &H1
        Out_Allarme_generale = False
        If (Dato <> 0) Then Out_Allarme_generale = True

        Dato = (Var_instring(30)) And &H2
        Out_Allarme_manomissione = False
        If (Dato <> 0) Then Out_Allarme_manomissione = True

        Dato = (Var_instring(31)) And &H1
        Out_memAllarme_generale = False
        If (Dato <> 0) Then Out_memAllarme_generale = True

        Dato = (Var_instring(31)) And &H2
        Out_memAllarme_manomissione = False
        If (Dato <> 0) Then Out_memAllarme_manomissione = True

        ' Byte 32 holds the eight sector flags, with bit 0 at index 7.
        tmp = Var_instring(32)
        For i = 0 To 7
            If (tmp Mod 2) = 0 Then
                Settori_inseriti(7 - i) = False
            Else
                Settori_inseriti(7 - i) = True
            End If

            tmp = Int(tmp / 2)
        Next i

        ' Byte 36 holds the mains, battery and tamper faults in bits 0 to 2.
        Dato = (Var_instring(36)) And &H1
        Anomalie_Rete = False
        If (Dato <> 0) Then Anomalie_Rete = True

        Dato = (Var_instring(36)) And &H2
        Anomalie_Batteria = False
        If (Dato <> 0) Then Anomalie_Batteria = True

        Dato = (Var_instring(36)) And &H4
        Anomalie_Tamper = False
        If (Dato <> 0) Then Anomalie_Tamper = True

Aggancio_end:
        Exit Sub
' Errors are handled in the same way as in the node decoder, so a partially decoded frame can
' remain in shared state.
Aggancio_err:
        MsgBox(Err.Description)
        Resume Aggancio_end
    End Sub

End Module
