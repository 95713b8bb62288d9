' Converts device and scenario-action type codes into one another, into display labels, and into
' yes/no classifications. A numeric device type goes through converti_tipo_periferica_stringa to
' get a short string code, and descrizione_tipo_periferica turns that code into an Italian label.
' The two Boolean functions test string codes, including suffixed forms such as "REL-08-I3" or
' "LUX-IR-S0", against fixed lists. No state is shared and no call order is needed: each function
' is a single Select Case on its argument. Unmatched input gets a fixed fallback: "Non in Uso",
' "Non Indetificata", "X" or False.
Imports MTGCComboBox
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Module Modulo

    ''' <summary>
    ''' Only bytes 0 through 4 have a category; any other byte, for example 5 or 255, returns "Non
    ''' in Uso".
    ''' </summary>
    Public Function converti_tipo_azione_scenario_stringa(ByVal tipo_a_s As Byte) As String
        Dim nome As String

        Select Case tipo_a_s
            Case = 0
                nome = "Luce"
            Case = 1
                nome = "Clima"
            Case = 2
                nome = "Sicurezza"
            Case = 3
                nome = "Automazione"
            Case = 4
                nome = "Tecnologico"
            Case Else
                nome = "Non in Uso"
        End Select

        Return nome
    End Function

    ''' <summary>
    ''' Takes the short codes that converti_tipo_periferica_stringa produces. Suffixed codes such as
    ''' "REL-08-I1" are not listed here, so they return "Non Indetificata".
    ''' </summary>
    Public Function descrizione_tipo_periferica(ByVal tipo_p As String) As String
        Dim tipo As String

        Select Case tipo_p
            ' Some labels are shared: REL1NODO and REL2NODO both give "Relè Nodo", and LP-TAS and
            ' LP-TASSC both give "Lettore Tasca", so a label cannot be mapped back to a single
            ' code.
            Case = "REL1NODO"
                tipo = "Relè Nodo"
            Case = "REL2NODO"
                tipo = "Relè Nodo"
            Case = "REL-02"
                tipo = "Relè 2 Out"
            Case = "REL-04"
                tipo = "Relè 4 Out"
            Case = "REL-08"
                tipo = "Relè 8 Out"
            Case = "LUX-02"
                ' The trailing space is part of the returned text, as it is for the LUX-DIM and
                ' IRIDE labels. Any exact comparison against these labels must include it.
                tipo = "Luci 2 Out "
            Case = "LUX-DIM"
                tipo = "Luci 1 Out Dimmer "
            Case = "IN-06"
                tipo = "Ingressi 6"
            Case = "CLIMA-03"
                tipo = "Clima Attuatore per CDZ"
            Case = "GRADO"
                tipo = "Clima Termostato"
            Case = "LUX-IR"
                tipo = "Sensore Infrarosso"
            Case = "ACCESS"
                tipo = "Lettore Accessi a display"
            Case = "LPE-TAG"
                tipo = "Lettore RFID ext."
            Case = "LPI-TAG"
                tipo = "Lettore RFID int."
            Case = "LP-TAS"
                tipo = "Lettore Tasca"
            Case = "LP-TASSC"
                tipo = "Lettore Tasca"
            Case = "IRIDE"
                tipo = "Sinottico "
            Case = "LP-COD"
                tipo = "Lettore Codice"
            Case = "SIC-ELMO"
                tipo = "Sicurezza Elmo"
            Case = "PABX"
                tipo = "Centralino PBX"
            Case = "GSMVOX"
                tipo = "Centralino GSM"
            Case = "AKITA08"
                tipo = "Sicurezza Akita"
            Case = "F-PRINT"
                tipo = "Lettore Biometrico"
            Case = "AUT-PS"
                tipo = "Tapparella Persiana"
            Case = "AUT-TAP"
                tipo = "Tapparella Serranda"
            Case = "IN05-TC"
                tipo = "Ingressi 5 Touch"
            Case = "LET03-TC"
                tipo = "Lettore RFID Touch"
            Case = "LET06-TC"
                tipo = "Lettore RFID-COD Touch"
            Case Else
                tipo = "Non Indetificata"
        End Select

        Return tipo
    End Function


    ''' <summary>
    ''' Lists both plain codes and suffixed codes, and a plain code and its suffixed forms are
    ''' judged separately. For example, "REL-08" returns False while "REL-08-I3" returns True, and
    ''' "REL-04" has no entry in any form.
    ''' </summary>
    Public Function Azione_consentita_tipo_periferica(ByVal tipo As String) As Boolean

        Select Case tipo
            Case = "IN-06"
                Return True
            Case = "IN05-TC"
                Return True
            Case = "AUT-TAP-I1"
                Return True
            Case = "AUT-TAP-I2"
                Return True
            Case = "AUT-PS-A2"
                Return True
            Case = "LUX-IR-S0"
                Return True
            Case = "LUX-IR-S1"
                Return True
            Case = "LUX-IR-S2"
                Return True
            Case = "LUX-IR-S3"
                Return True
            Case = "LPE-TAG"
                Return True
            Case = "LPE-TAG-I1"
                Return True
            Case = "LPI-TAG"
                Return True
            Case = "LPI-TAG-I1"
                Return True
            Case = "LP-TAS"
                Return True
            Case = "LP-TASSC"
                Return True
            Case = "LET03-TC"
                Return True
            Case = "LET06-TC"
                Return True
            Case = "LET03-TC-I1"
                Return True
            Case = "LET06-TC-I1"
                Return True
            Case = "LP-COD"
                Return True
            Case = "SIC-ELMO-I"
                Return True
            Case = "AKITA08-SMS"
                Return True
            Case = "GSM-SMS"
                Return True
            Case = "GSMVOX"
                Return True
            Case = "PABX"
                Return True
            Case = "F-PRINT"
                Return True
            Case = "REL-02-I1"
                Return True
            Case = "REL-02-I2"
                Return True
            Case = "REL-08-I1"
                Return True
            Case = "REL-08-I2"
                Return True
            Case = "REL-08-I3"
                Return True
            Case = "REL-08-I4"
                Return True
            Case = "REL-08-I5"
                Return True
            Case = "REL-08-I6"
                Return True
            Case = "REL-08-I7"
                Return True
            Case = "REL-08-I8"
                Return True
        End Select

        ' Reached by every code that none of the cases above matched.
        Return False

    End Function

    ''' <summary>
    ''' tipo starts as "X", so an unmatched number returns the same "X" as Case Else. Codes 251 and
    ''' 252 sit outside the 1 to 28 block. Worked example: 21 gives "AKITA08", which
    ''' descrizione_tipo_periferica turns into "Sicurezza Akita".
    ''' </summary>
    Public Function converti_tipo_periferica_stringa(ByVal tipo_p As Integer) As String
        Dim tipo As String = "X"

        Select Case tipo_p
            Case = 251
                tipo = "REL1NODO"
            Case = 252
                tipo = "REL2NODO"
            Case = 1
                tipo = "REL-02"
            Case = 2
                tipo = "REL-04"
            Case = 3
                tipo = "REL-08"
            Case = 4
                tipo = "LUX-02"
            Case = 5
                tipo = "LUX-DIM"
            Case = 6
                tipo = "IN-06"
            Case = 7
                tipo = "AUT-TAP"
            Case = 8
                tipo = "CLIMA-03"
            Case = 9
                tipo = "GRADO"
            Case = 10
                tipo = "LUX-IR"
            Case = 11
                tipo = "ACCESS"
            Case = 12
                tipo = "LPE-TAG"
            Case = 13
                tipo = "LP-TAS"
            Case = 14
                tipo = "IRIDE"
            Case = 15
                tipo = "LP-COD"
            Case = 16
                tipo = "SIC-ELMO"
            Case = 17
                tipo = "PABX"
            Case = 18
                tipo = "GSMVOX"
            ' Select Case in VB does not fall through, so the cases with no body (19, 20 and 24)
            ' keep the initial "X". They do not take the value of the next case.
            Case = 19
            Case = 20
            Case = 21
                tipo = "AKITA08"
            Case = 22
                tipo = "F-PRINT"
            Case = 23
                tipo = "LPI-TAG"
            Case = 24
            Case = 25
                tipo = "AUT-PS"
            Case = 26
                tipo = "IN05-TC"
            Case = 27
                tipo = "LET03-TC"
            Case = 28
                tipo = "LET06-TC"
            Case Else
                tipo = "X"
        End Select

        Return tipo
    End Function

    ''' <summary>
    ''' Overlaps with Azione_consentita_tipo_periferica but uses a different set. GSM-U, AKITA08-U
    ''' and PABX-U return True here and are absent from that function's list. LPE-TAG-I1, LPI-TAG-I1
    ''' and SIC-ELMO-I are True there but not here. Plain codes such as "IN-06" return False here.
    ''' </summary>
    Public Function verifica_tipo_sotto_periferica(ByVal tipo As String) As Boolean

        Select Case tipo
            Case = "LET03-TC-I1"
                Return True
            Case = "LET06-TC-I1"
                Return True
            Case = "AUT-TAP-I1"
                Return True
            Case = "AUT-TAP-I2"
                Return True
            Case = "AUT-PS-A2"
                Return True
            Case = "GSM-SMS"
                Return True
            Case = "GSM-U"
                Return True
            Case = "AKITA08-SMS"
                Return True
            Case = "AKITA08-U"
                Return True
            Case = "PABX-U"
                Return True
            Case = "LUX-IR-S0"
                Return True
            Case = "LUX-IR-S1"
                Return True
            Case = "LUX-IR-S2"
                Return True
            Case = "LUX-IR-S3"
                Return True
            Case = "REL-02-I1"
                Return True
            Case = "REL-02-I2"
                Return True
            Case = "REL-08-I1"
                Return True
            Case = "REL-08-I2"
                Return True
            Case = "REL-08-I3"
                Return True
            Case = "REL-08-I4"
                Return True
            Case = "REL-08-I5"
                Return True
            Case = "REL-08-I6"
                Return True
            Case = "REL-08-I7"
                Return True
            Case = "REL-08-I8"
                Return True

        End Select

        ' Any code not listed falls through to here. For example, "LPE-TAG-I1" returns False from
        ' this function but True from Azione_consentita_tipo_periferica.
        Return False

    End Function

End Module
