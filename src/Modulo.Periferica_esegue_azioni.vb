' Classifies peripheral type codes through five independent Select Case lookups that share no
' state and can be called in any order. Each function matches the same type string against its own
' fixed list of literals, so a type must be spelled exactly as listed. Anything unlisted falls to
' Case Else and yields an empty string, False or 255. The lists differ, so belonging to one says
' nothing about another.
Partial Module Modulo
    ''' <summary>
    ''' Returns the synoptic category name; an empty string means the type has no category. PABX is
    ''' accepted here while PABX-U is not, the reverse of periferica_esegue_azioni.
    ''' </summary>
    Public Function periferica_inseribile_sinottico(ByVal tipo_p As String) As String
        Select Case tipo_p
            Case "REL-02", "REL-04", "REL-08", "REL1NODO", "REL2NODO" : Return "Tecnologico"
            Case "LUX-02", "LUX-DIM", "LUX-IR" : Return "Luce"
            Case "AUT-TAP", "AUT-PS" : Return "Automazione"
            Case "CLIMA-03", "GRADO" : Return "Clima"
            Case "SIC-ELMO-C", "AKITA08" : Return "Sicurezza"
            Case "PABX", "GSMVOX" : Return "Tecnologico"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Covers relay, light, automation and climate types, but REL1NODO and REL2NODO are left out
    ''' here although periferica_inseribile_sinottico lists them with the relays.
    ''' </summary>
    Public Function periferica_comandabile_brodcast(ByVal tipo_p As String) As Boolean
        Select Case tipo_p
            Case "REL-02", "REL-04", "REL-08" : Return True
            Case "LUX-02", "LUX-DIM", "LUX-IR" : Return True
            Case "AUT-TAP", "AUT-PS" : Return True
            Case "CLIMA-03", "GRADO" : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Only relays, AKITA08 with its -U variant, and GSMVOX qualify.
    ''' </summary>
    Public Function periferica_esegue_allarmi_master(ByVal tipo_p As String) As Boolean
        Select Case tipo_p
            Case "REL-02", "REL-04", "REL-08", "REL1NODO", "REL2NODO" : Return True
            Case "AKITA08", "AKITA08-U" : Return True
            Case "GSMVOX" : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Widest boolean list: it adds LP-TAS, SIC-ELMO-C and the -U variants, which broadcast
    ''' commanding rejects.
    ''' </summary>
    Public Function periferica_esegue_azioni(ByVal tipo_p As String) As Boolean
        Select Case tipo_p
            Case "REL-02", "REL-04", "REL-08", "REL1NODO", "REL2NODO" : Return True
            Case "LUX-02", "LUX-DIM", "LUX-IR" : Return True
            Case "AUT-TAP", "AUT-PS" : Return True
            Case "CLIMA-03", "GRADO" : Return True
            Case "LP-TAS" : Return True
            Case "SIC-ELMO-C" : Return True
            Case "AKITA08", "AKITA08-U" : Return True
            Case "PABX-U", "GSMVOX", "GSM-U" : Return True
            Case Else : Return False
        End Select
    End Function

    ''' <summary>
    ''' Folds each variant spelling onto one byte code, so "LUX-IR-S2" returns 10 just like
    ''' "LUX-IR". An unknown type returns 255, which callers must tell apart from real codes. No
    ''' case returns 19, 20, 23 or 24.
    ''' </summary>
    Public Function converti_tipo_periferica_value(ByVal tipo_p As String) As Byte
        Select Case tipo_p
            Case "REL1NODO" : Return 251
            Case "REL2NODO" : Return 252
            Case "REL-02", "REL-02-I1", "REL-02-I2" : Return 1
            Case "REL-04" : Return 2
            Case "REL-08" : Return 3
            Case "LUX-02" : Return 4
            Case "LUX-DIM" : Return 5
            Case "IN-06" : Return 6
            Case "AUT-TAP", "AUT-TAP-I1", "AUT-TAP-I2" : Return 7
            Case "CLIMA-03" : Return 8
            Case "GRADO" : Return 9
            Case "LUX-IR", "LUX-IR-S0", "LUX-IR-S1", "LUX-IR-S2", "LUX-IR-S3" : Return 10
            Case "ACCESS" : Return 11
            Case "LPE-TAG", "LPI-TAG", "LPE-TAG-I1", "LPI-TAG-I1" : Return 12
            Case "LP-TAS", "LP-TASSC" : Return 13
            Case "IRIDE" : Return 14
            Case "LP-COD" : Return 15
            Case "SIC-ELMO-C", "SIC-ELMO-I", "SIC-ELMO" : Return 16
            Case "PABX", "PABX-U" : Return 17
            Case "GSMVOX", "GSM-SMS", "GSM-U" : Return 18
            Case "AKITA08", "AKITA08-U", "AKITA08-SMS" : Return 21
            Case "F-PRINT", "F-PRINT-I" : Return 22
            Case "AUT-PS", "AUT-PS-A2" : Return 25
            Case "IN05-TC" : Return 26
            Case "LET03-TC", "LET03-TC-I1" : Return 27
            Case "LET06-TC", "LET06-TC-I1" : Return 28
            Case Else : Return 255
        End Select
    End Function
End Module
