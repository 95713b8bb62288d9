' Maps a device type string and a command label to the one-byte value for the central unit. The
' outer Select picks the device family and the inner Select picks the label. Every branch returns
' at once, so the first matching Case decides the result. The third argument, valore_L, is read
' only by the user-profile and fingerprint branches, which parse it with Val and fold it into the
' byte; all other branches ignore it. An unrecognised device type or label gives 255, and the
' relay and LUX-02 tables give 254 for "SETUP".
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO.Ports

Partial Module Modulo

    'è il valore della centrale
    Public Function converti_dato_h_value(ByVal tipo_p As String, ByVal valore_H As String, ByVal valore_L As String) As Byte
        ' Types listed in one Case share a table, but the same number can mean different labels
        ' across tables: 6 is "RL NODO-v1" for the node relays, "SET PULSANTE" for REL-02/04/08
        ' and "BLOCCO PULS" for the gate and LUX-02 types.
        Select Case tipo_p
            Case "REL1NODO", "REL2NODO"
                Select Case valore_H
                    Case "RL ON"
                        Return CByte(1)
                    Case "RL OFF"
                        Return CByte(2)
                    Case "RL ON/OFF"
                        Return CByte(3)
                    Case "RL OFF/ON"
                        Return CByte(4)
                    Case "RL SWITCH"
                        Return CByte(5)
                    Case "RL NODO-v1"
                        Return CByte(6)
                    ' Any label not listed, including an empty string, returns 255 rather than
                    ' throwing; every inner Select ends the same way.
                    Case Else
                        Return CByte(255)
                End Select
            Case "AUT-TAP"
                Select Case valore_H
                    Case "APRI"
                        Return CByte(1)
                    Case "CHIUDI"
                        Return CByte(2)
                    Case "STOP"
                        Return CByte(3)
                    Case "APRI PARZIALE"
                        Return CByte(4)
                    Case "CHIUDI PARZIALE"
                        Return CByte(5)
                    Case "BLOCCO PULS"
                        Return CByte(6)
                    Case Else
                        Return CByte(255)
                End Select
            ' AUT-PS keeps 1 and 2 from AUT-TAP and gives 3 to "BASCULA" instead of "STOP". It has
            ' no 4 or 5, while "BLOCCO PULS" keeps 6.
            Case "AUT-PS"
                Select Case valore_H
                    Case "APRI"
                        Return CByte(1)
                    Case "CHIUDI"
                        Return CByte(2)
                    Case "BASCULA"
                        Return CByte(3)
                    Case "BLOCCO PULS"
                        Return CByte(6)
                    Case Else
                        Return CByte(255)
                End Select
            ' Codes 1 to 5 match the node relay table above; only 6 and the extra 254 differ.
            Case "REL-02", "REL-04", "REL-08"
                Select Case valore_H
                    Case "RL ON"
                        Return CByte(1)
                    Case "RL OFF"
                        Return CByte(2)
                    Case "RL ON/OFF"
                        Return CByte(3)
                    Case "RL OFF/ON"
                        Return CByte(4)
                    Case "RL SWITCH"
                        Return CByte(5)
                    Case "SET PULSANTE"
                        Return CByte(6)
                    ' Apart from the computed fingerprint codes, 254 is returned only here and in
                    ' the LUX-02 table.
                    Case "SETUP" 'DA ANCORA ACCOPPIATO
                        Return CByte(254)
                    Case Else
                        Return CByte(255)
                End Select
            Case "LUX-02"
                Select Case valore_H
                    Case "RL ON"
                        Return CByte(1)
                    Case "RL OFF"
                        Return CByte(2)
                    Case "RL ON/OFF"
                        Return CByte(3)
                    Case "RL OFF/ON"
                        Return CByte(4)
                    Case "RL SWITCH"
                        Return CByte(5)
                    Case "BLOCCO PULS"
                        Return CByte(6)
                    Case "TIMER PULS"
                        Return CByte(7)
                    Case "SETUP" 'DA ANCORA ACCOPPIATO
                        Return CByte(254)
                    Case Else
                        Return CByte(255)
                End Select
            ' Dimmer levels run in order of brightness, so "OFF" is 1 and each listed percentage
            ' steps by one up to "100%" at 10. A level not listed, such as "30%", returns 255.
            Case "LUX-DIM"
                Select Case valore_H
                    Case "OFF"
                        Return CByte(1)
                    Case "15%"
                        Return CByte(2)
                    Case "25%"
                        Return CByte(3)
                    Case "40%"
                        Return CByte(4)
                    Case "50%"
                        Return CByte(5)
                    Case "60%"
                        Return CByte(6)
                    Case "70%"
                        Return CByte(7)
                    Case "80%"
                        Return CByte(8)
                    Case "90%"
                        Return CByte(9)
                    Case "100%"
                        Return CByte(10)
                    Case Else
                        Return CByte(255)
                End Select
            ' LUX-IR shares 1 to 3 with the relay tables, but from 4 on its numbers mean settings
            ' and action groups, so "RL OFF/ON" returns 255 here.
            Case "LUX-IR"
                Select Case valore_H
                    Case "RL ON"
                        Return CByte(1)
                    Case "RL OFF"
                        Return CByte(2)
                    Case "RL ON/OFF"
                        Return CByte(3)
                    Case "SET IR"
                        Return CByte(4)
                    Case "SET LUX"
                        Return CByte(5)
                    Case "AZIONI IR"
                        Return CByte(6)
                    Case "AZIONI NOTTE"
                        Return CByte(7)
                    Case "AZIONI GIORNO"
                        Return CByte(8)
                    Case "AZIONI PULS-NC"
                        Return CByte(9)
                    Case Else
                        Return CByte(255)
                End Select
            Case "IN-06"
                Select Case valore_H
                    Case "DIGITALE"
                        Return CByte(1)
                    Case "TEMPERATURA"
                        Return CByte(2)
                    Case "TECNICO 4/20"
                        Return CByte(3)
                    Case Else
                        Return CByte(255)
                End Select
            ' Only the digital mode is accepted for IN05-TC; "TEMPERATURA" and "TECNICO 4/20",
            ' valid for IN-06, return 255.
            Case "IN05-TC"
                Select Case valore_H
                    Case "DIGITALE"
                        Return CByte(1)
                    Case Else
                        Return CByte(255)
                End Select
            ' CLIMA-03 leaves 3 unused, so "SET TEMP" is 4 as in the GRADO table, which fills 3
            ' with "SET ORARIO".
            Case "CLIMA-03"
                Select Case valore_H
                    Case "MODE"
                        Return CByte(1)
                    Case "FAN"
                        Return CByte(2)
                    Case "SET TEMP"
                        Return CByte(4)
                    Case Else
                        Return CByte(255)
                End Select
            Case "GRADO"
                Select Case valore_H
                    Case "MODE"
                        Return CByte(1)
                    Case "FAN"
                        Return CByte(2)
                    Case "SET ORARIO"
                        Return CByte(3)
                    Case "SET TEMP"
                        Return CByte(4)
                    Case "SET TEMP-F1"
                        Return CByte(5)
                    Case "SET TEMP-F2"
                        Return CByte(6)
                    Case "SET TEMP-F3"
                        Return CByte(7)
                    ' GRADO has no 8; "TASTI" follows "SET TEMP-F3" (7) at 9.
                    Case "TASTI"
                        Return CByte(9)
                    Case "TASTO SET/T"
                        Return CByte(10)
                    Case Else
                        Return CByte(255)
                End Select
            Case "LPE-TAG", "LPI-TAG", "LP-COD", "LET03-TC", "LET06-TC"
                Select Case valore_H
                    Case "PROFILO UTENTE"
                        ' Val reads the leading number of valore_L and gives 0 for empty or
                        ' non-numeric text, which lands in profile 1. Each band is 256 wide, so
                        ' for 0 to 2047 the result is value \ 256 + 1: 700 gives 3 and 2047 gives
                        ' 8. 2048 or more gives 255, and any negative value matches "< 256" and
                        ' gives 1.
                        Select Case Val(valore_L)
                            Case < 256 : Return CByte(1)
                            Case < 512 : Return CByte(2)
                            Case < 768 : Return CByte(3)
                            Case < 1024 : Return CByte(4)
                            Case < 1280 : Return CByte(5)
                            Case < 1536 : Return CByte(6)
                            Case < 1792 : Return CByte(7)
                            Case < 2048 : Return CByte(8)
                            Case Else : Return CByte(255)
                        End Select
                    Case Else
                        Return CByte(255)
                End Select
            Case "LP-TAS"
                Select Case valore_H
                    Case "PROFILO UTENTE"
                        ' LP-TAS uses the same banding as the tag readers above and adds the beep
                        ' commands 9 to 11 after the eight profile codes.
                        Select Case Val(valore_L)
                            Case < 256 : Return CByte(1)
                            Case < 512 : Return CByte(2)
                            Case < 768 : Return CByte(3)
                            Case < 1024 : Return CByte(4)
                            Case < 1280 : Return CByte(5)
                            Case < 1536 : Return CByte(6)
                            Case < 1792 : Return CByte(7)
                            Case < 2048 : Return CByte(8)
                            Case Else : Return CByte(255)
                        End Select
                    Case "ON BIP"
                        Return CByte(9)
                    Case "OFF BIP"
                        Return CByte(10)
                    Case "TIMER BIP"
                        Return CByte(11)
                    Case Else
                        Return CByte(255)
                End Select
            Case "SIC-ELMO", "SIC-ELMO-C"
                Select Case valore_H
                    Case "INSER. TOTALE"
                        Return CByte(1)
                    Case "INSER. SETTORE"
                        Return CByte(2)
                    Case "ABILITA ING."
                        Return CByte(3)
                    Case "DISINSER. TOTALE"
                        Return CByte(4)
                    Case "DISINSER. SETTORE"
                        Return CByte(5)
                    Case "DISABILITA ING."
                        Return CByte(6)
                    ' Unlike the reader types, this "PROFILO UTENTE" always returns 7 and ignores
                    ' valore_L.
                    Case "PROFILO UTENTE"
                        Return CByte(7)
                    Case Else
                        Return CByte(255)
                End Select
            Case "AKITA08"
                Select Case valore_H
                    Case "INSER. TOTALE"
                        Return CByte(1)
                    Case "INSER. SETTORE"
                        Return CByte(2)
                    Case "ABILITA ING."
                        Return CByte(3)
                    Case "DISINSER. TOTALE"
                        Return CByte(4)
                    Case "DISINSER. SETTORE"
                        Return CByte(5)
                    Case "DISABILITA ING."
                        Return CByte(6)
                    Case "PROFILO UTENTE"
                        Return CByte(7)
                    Case "INVIA SMS"
                        Return CByte(10)
                    Case Else
                        Return CByte(255)
                End Select
            ' These types accept only "RELE ACTIVE", which maps to 11. AKITA08-U and GSMVOX-U are
            ' matched here, not by the AKITA08 and GSMVOX cases.
            Case "PABX", "PABX-U", "AKITA08-U", "GSMVOX-U", "GSM-U"
                Select Case valore_H
                    Case "RELE ACTIVE"
                        Return CByte(11)
                    Case Else
                        Return CByte(255)
                End Select
            Case "GSMVOX"
                Select Case valore_H
                    Case "INVIA SMS"
                        Return CByte(10)
                    Case Else
                        Return CByte(255)
                End Select
            ' The user commands take the whole multiple of 256 in valore_L, add 16 for each one
            ' and then add the command code. The \ on Val's Double result depends on Option Strict
            ' Off for its implicit conversion to Long.
            Case "F-PRINT"
                Select Case valore_H
                    Case "LEGGI USER"
                        Return CByte(1)
                    Case "ELIMINA USER"
                        ' For valore_L "300", 300 \ 256 = 1, so the result is 1*16 + 2 = 18. CByte
                        ' throws OverflowException when the sum leaves 0 to 255. This case
                        ' therefore fits values 0 to 4095 and fails from 4096 up or at -256 and
                        ' below.
                        Return CByte((Val(valore_L) \ &H100) * 16 + 2)
                    Case "INSERISCI USER 1"
                        ' The base here is 4 + &H40 = 68, so "300" gives 84. valore_L must stay
                        ' under 3072, because a quotient of 12 would reach 260 and overflow.
                        Return CByte((Val(valore_L) \ &H100) * 16 + 4 + &H40)
                    Case "INSERISCI USER 2"
                        ' The base here is 4 + &H80 = 132, so "300" gives 148. A quotient above 7
                        ' (valore_L of 2048 or more) overflows CByte.
                        Return CByte((Val(valore_L) \ &H100) * 16 + 4 + &H80)
                    Case "INSERISCI USER 3"
                        ' The base here is 4 + &HC0 = 196, so only quotients 0 to 3 (valore_L
                        ' under 1024) fit in a byte; "300" gives 212.
                        Return CByte((Val(valore_L) \ &H100) * 16 + 4 + &HC0)
                    Case "TIMEOUT IMPRONTE"
                        Return CByte(5)
                    Case "COMP LEVEL"
                        Return CByte(6)
                    Case Else
                        Return CByte(255)
                End Select
            ' An unknown device type returns 255 without valore_H being examined.
            Case Else
                Return CByte(255)
        End Select
    End Function

End Module
