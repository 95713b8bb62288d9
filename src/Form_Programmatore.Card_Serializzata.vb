' Handles the Button_nuovo click by splitting the number typed in Codice_Tag into four bytes,
' highest first, and sending them to the device on porta_rs232. A short two-byte command goes
' first, and the data frame follows only if presenza_rs232 reports a reply. After that frame is
' answered, it shows a value built from Var_instring and sends a closing two-byte command. Every
' path ends at Chiudi_porta, which closes the port unless stati_off_line is set.
Partial Public Class Form_Programmatore
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_nuovo.Click
        ' Any runtime error, including a card code too large for the four byte fields, shows its
        ' text and resumes at Chiudi_porta so the port is still closed.
        On Error GoTo errore
        Dim messaggio_out(100) As Byte
        Dim n_cl, A As Integer
        Dim B, c, d, e_val As Byte
        Dim m1_hex(4) As Byte
        Dim m2_hex(4) As Byte
        Dim m3_hex(4) As Byte
        Dim m4_hex(4) As Byte

        n_cl = Val(Mid$(Licenza_servizio, 16, Len(Licenza_servizio)))
        ' The code is split base 256, highest byte first: 305419896 gives B=18, c=52, d=86 and
        ' e_val=120.
        B = Int(Val(Codice_Tag.Text) / (256 ^ 3))
        c = Int((Val(Codice_Tag.Text) - (B * (256 ^ 3))) / (256 ^ 2))
        d = Int((Val(Codice_Tag.Text) - (B * (256 ^ 3)) - (c * (256 ^ 2))) / 256)
        e_val = Val(Codice_Tag.Text) - (B * (256 ^ 3)) - (c * (256 ^ 2)) - (d * 256)

        If porta_rs232.IsOpen = False Then
            porta_rs232.Open()
        End If


        porta_rs232.DiscardOutBuffer()
        messaggio_out(0) = 2
        messaggio_out(1) = &HD2
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(messaggio_out, 0, 2)

        ' If this first check fails, no frame is sent and no message is shown; control falls
        ' through to Chiudi_porta.
        If (presenza_rs232(25, 15) = True) Then

            m1_hex(0) = &H4
            m2_hex(0) = &HB0
            m3_hex(0) = &H4
            m4_hex(0) = &HB0
            m1_hex(1) = &H0
            m2_hex(1) = &H0
            m3_hex(1) = &H0
            m4_hex(1) = &H0
            m1_hex(2) = &H0
            m2_hex(2) = &H0
            m3_hex(2) = &H0
            m4_hex(2) = &H0
            m1_hex(3) = &H0
            m2_hex(3) = &H0
            m3_hex(3) = &H0
            m4_hex(3) = &H0
            m1_hex(4) = &H0
            m2_hex(4) = &H0
            m3_hex(4) = &H0
            m4_hex(4) = &H0

            ' The loop runs once with A=0, so only index 0 of the m arrays is sent and byte 5 is
            ' 1.
            For A = 0 To 0
                messaggio_out(0) = &HE
                messaggio_out(1) = &H64
                messaggio_out(2) = 1
                messaggio_out(3) = 1
                messaggio_out(4) = 1
                messaggio_out(5) = A + 1
                messaggio_out(6) = B
                messaggio_out(7) = c
                messaggio_out(8) = d
                messaggio_out(9) = e_val
                messaggio_out(10) = m1_hex(A)
                messaggio_out(11) = m2_hex(A)
                messaggio_out(12) = m3_hex(A)
                messaggio_out(13) = m4_hex(A)
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(messaggio_out, 0, 14)

                If presenza_rs232(25, 10) = False Then
                    MessaggioComunicazione("Il sistema non risponde. Riprovare grazie", False, True)
                    GoTo Chiudi_porta
                End If
            Next A
            ' Index 3 is the high byte, so 1 and 44 show 300.
            MsgBox(Format(Var_instring(3) * 256 + Var_instring(4), ""))

            messaggio_out(0) = &H2
            messaggio_out(1) = &HC8
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(messaggio_out, 0, 2)
            MessaggioComunicazione("Card Serializzata !!!!", False, True)
        End If
Chiudi_porta:
        ' When stati_off_line is True the port is left open.
        If stati_off_line = False Then
            If porta_rs232.IsOpen = True Then
                porta_rs232.Close()

            End If
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume Chiudi_porta
    End Sub

    Public Enum ProgressBarColor As Integer
        Green = 1
        Red = 2
        Yellow = 3
    End Enum
End Class
