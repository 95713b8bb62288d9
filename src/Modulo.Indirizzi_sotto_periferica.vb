' Two lookup tables for device type codes: one gives how many addresses a type occupies, the other
' gives the label for one address position of that type. Both compare the code with exact string
' cases and fall back to a neutral value (0 or an empty string) for anything unlisted. The tables
' share no state and can be called in any order. For many types the label table fills exactly
' positions 1 through the count from the first table. For example, REL-08 counts 16 and each
' position from 1 to 16 returns a label.
Partial Module Modulo
#Region "Query SQL"

    ''' <summary>
    ''' Returns the number of addresses a type code uses, straight from the case list. For example
    ''' "REL-08" gives 16, "LUX-IR" gives 5 and "IRIDE" gives 1.
    ''' </summary>
    Public Function Indirizzi_impiegati(tipo_p As String) As Integer
        Select Case tipo_p
            Case "REL-02" : Return 4
            Case "REL-04" : Return 4
            Case "REL-08" : Return 16
            Case "LUX-02" : Return 2
            Case "LUX-DIM" : Return 1
            Case "IN-06" : Return 6
            Case "AUT-TAP" : Return 3
            Case "CLIMA-03" : Return 1
            Case "GRADO" : Return 1
            Case "LUX-IR" : Return 5
            Case "ACCESS" : Return 1
            Case "LPE-TAG" : Return 2
            Case "LPI-TAG" : Return 2
            Case "LP-TAS" : Return 2
            Case "IRIDE" : Return 1
            Case "LP-COD" : Return 1
            Case "SIC-ELMO" : Return 4
            Case "AKITA08" : Return 5
            Case "PABX" : Return 3
            Case "GSMVOX" : Return 5
            Case "F-PRINT" : Return 1
            Case "AUT-PS" : Return 2
            Case "IN05-TC" : Return 5
            Case "LET03-TC" : Return 2
            Case "LET06-TC" : Return 2
            ' Any code not listed, including an empty string or Nothing, which VB compares as an
            ' empty string, yields 0. A caller that loops from 1 to this count then does no
            ' iterations.
            Case Else : Return 0
        End Select
    End Function

    ''' <summary>
    ''' Returns the label for the 1-based address position n_sotto_periferica of type tipo_p. The
    ''' outer Select picks the position and the inner Select picks the type. For example, AKITA08
    ''' gives AKITA08-U at positions 1 and 2, AKITA08-SMS at 3 and 4, and plain AKITA08 at 5.
    ''' </summary>
    Public Function Tipo_sotto_periferica(tipo_p As String, n_sotto_periferica As Integer) As String

        ' Every branch of both Select levels, including each Case Else, assigns this variable, so
        ' it is always set before the Return.
        Dim tipo_scelto As String
        Select Case n_sotto_periferica
            ' Position 1 mostly returns the type code unchanged. SIC-ELMO, AKITA08, GSMVOX and
            ' PABX are the exceptions and get suffixed labels. LUX-DIM, CLIMA-03, GRADO, ACCESS
            ' and LP-COD have a nonzero address count but appear in no branch, so they get an
            ' empty label at every position.
            Case 1
                Select Case tipo_p
                    Case "AUT-TAP" : tipo_scelto = "AUT-TAP"
                    Case "REL-02" : tipo_scelto = "REL-02"
                    Case "REL-04" : tipo_scelto = "REL-04"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case "LUX-02" : tipo_scelto = "LUX-02"
                    Case "AUT-PS" : tipo_scelto = "AUT-PS"
                    Case "LP-TAS" : tipo_scelto = "LP-TAS"
                    Case "LPE-TAG" : tipo_scelto = "LPE-TAG"
                    Case "LPI-TAG" : tipo_scelto = "LPI-TAG"
                    ' SIC-ELMO uses SIC-ELMO-I at positions 1 to 3 and switches to SIC-ELMO-C only
                    ' at position 4.
                    Case "SIC-ELMO" : tipo_scelto = "SIC-ELMO-I"
                    Case "LUX-IR" : tipo_scelto = "LUX-IR"
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "IRIDE" : tipo_scelto = "IRIDE"
                    Case "AKITA08" : tipo_scelto = "AKITA08-U"
                    Case "F-PRINT" : tipo_scelto = "F-PRINT"
                    Case "GSMVOX" : tipo_scelto = "GSM-U"
                    Case "PABX" : tipo_scelto = "PABX-U"
                    Case "IN05-TC" : tipo_scelto = "IN05-TC"
                    Case "LET03-TC" : tipo_scelto = "LET03-TC"
                    Case "LET06-TC" : tipo_scelto = "LET06-TC"
                    Case Else : tipo_scelto = ""
                End Select

            ' From position 2 on, several types take a suffixed variant such as -I1, -A2, -S0 or
            ' TASSC. The REL types, LUX-02, IN-06 and IN05-TC keep their plain code.
            Case 2
                Select Case tipo_p
                    Case "AUT-TAP" : tipo_scelto = "AUT-TAP-I1"
                    Case "REL-02" : tipo_scelto = "REL-02"
                    Case "REL-04" : tipo_scelto = "REL-04"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case "LUX-02" : tipo_scelto = "LUX-02"
                    Case "AUT-PS" : tipo_scelto = "AUT-PS-A2"
                    Case "LP-TAS" : tipo_scelto = "LP-TASSC"
                    Case "LPE-TAG" : tipo_scelto = "LPE-TAG-I1"
                    Case "LPI-TAG" : tipo_scelto = "LPI-TAG-I1"
                    Case "SIC-ELMO" : tipo_scelto = "SIC-ELMO-I"
                    Case "LUX-IR" : tipo_scelto = "LUX-IR-S0"
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "AKITA08" : tipo_scelto = "AKITA08-U"
                    Case "GSMVOX" : tipo_scelto = "GSM-U"
                    Case "PABX" : tipo_scelto = "PABX-U"
                    Case "IN05-TC" : tipo_scelto = "IN05-TC"
                    Case "LET03-TC" : tipo_scelto = "LET03-TC-I1"
                    Case "LET06-TC" : tipo_scelto = "LET06-TC-I1"
                    Case Else : tipo_scelto = ""
                End Select

            ' Only types listed here produce a label at position 3. Two-address types such as
            ' LUX-02 or AUT-PS fall to Case Else and return an empty string.
            Case 3
                Select Case tipo_p
                    Case "AUT-TAP" : tipo_scelto = "AUT-TAP-I2"
                    Case "REL-02" : tipo_scelto = "REL-02-I1"
                    Case "REL-04" : tipo_scelto = "REL-04"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case "SIC-ELMO" : tipo_scelto = "SIC-ELMO-I"
                    Case "LUX-IR" : tipo_scelto = "LUX-IR-S1"
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "IN05-TC" : tipo_scelto = "IN05-TC"
                    ' AKITA08 and GSMVOX both move from their -U label at positions 1 and 2 to an
                    ' -SMS label at positions 3 and 4.
                    Case "AKITA08" : tipo_scelto = "AKITA08-SMS"
                    Case "GSMVOX" : tipo_scelto = "GSM-SMS"
                    Case "PABX" : tipo_scelto = "PABX"
                    Case Else : tipo_scelto = ""
                End Select

            Case 4
                Select Case tipo_p
                    Case "REL-02" : tipo_scelto = "REL-02-I2"
                    Case "REL-04" : tipo_scelto = "REL-04"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case "SIC-ELMO" : tipo_scelto = "SIC-ELMO-C"
                    Case "F-PRINT" : tipo_scelto = "F-PRINT-I"
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "IN05-TC" : tipo_scelto = "IN05-TC"
                    Case "LUX-IR" : tipo_scelto = "LUX-IR-S2"
                    Case "AKITA08" : tipo_scelto = "AKITA08-SMS"
                    Case "GSMVOX" : tipo_scelto = "GSM-SMS"
                    Case Else : tipo_scelto = ""
                End Select

            ' At position 5, AKITA08 and GSMVOX return their bare code rather than a suffixed one.
            Case 5
                Select Case tipo_p
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "IN05-TC" : tipo_scelto = "IN05-TC"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case "LUX-IR" : tipo_scelto = "LUX-IR-S3"
                    Case "AKITA08" : tipo_scelto = "AKITA08"
                    Case "GSMVOX" : tipo_scelto = "GSMVOX"
                    Case Else : tipo_scelto = ""
                End Select

            ' From position 6 on, only IN-06 (through 6) and REL-08 (through 16) still return
            ' labels.
            Case 6
                Select Case tipo_p
                    Case "IN-06" : tipo_scelto = "IN-06"
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case Else : tipo_scelto = ""
                End Select

            ' REL-08 positions 5 to 8 keep the plain code.
            Case 7
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case Else : tipo_scelto = ""
                End Select

            Case 8
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08"
                    Case Else : tipo_scelto = ""
                End Select

            ' From here REL-08 labels are numbered, so position p gives "REL-08-I" followed by p
            ' minus 8. For example, position 12 gives REL-08-I4 and position 16 gives REL-08-I8.
            Case 9
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I1"
                    Case Else : tipo_scelto = ""
                End Select

            Case 10
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I2"
                    Case Else : tipo_scelto = ""
                End Select

            Case 11
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I3"
                    Case Else : tipo_scelto = ""
                End Select

            Case 12
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I4"
                    Case Else : tipo_scelto = ""
                End Select

            Case 13
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I5"
                    Case Else : tipo_scelto = ""
                End Select

            Case 14
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I6"
                    Case Else : tipo_scelto = ""
                End Select

            Case 15
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I7"
                    Case Else : tipo_scelto = ""
                End Select

            Case 16
                Select Case tipo_p
                    Case "REL-08" : tipo_scelto = "REL-08-I8"
                    Case Else : tipo_scelto = ""
                End Select

            ' A position of 0, a negative position or a position above 16 gives an empty label for
            ' every type.
            Case Else : tipo_scelto = ""

        End Select

        ' An empty string serves both for an unknown type and for a position the type does not
        ' use, so the caller cannot tell these two cases apart from the result.
        Return tipo_scelto


    End Function

#End Region

End Module
