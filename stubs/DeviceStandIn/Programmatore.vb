' Device stand-in: the badge programmer (Programmatore). Frame [len,cmd,data...], len = all its bytes. It holds one
' badge (25 bytes: 1-20 five 4-byte blocks, 21-22 card type, 23-24 serial) and one remote (14 bytes: 1-6 service
' codes, 7-8 serial, 9-10 position and key, 11-12 presses), both blank; byte 0 of a reply is its length.
Public Class Programmatore
    Inherits Famiglia

    Private ReadOnly badge(24), telecomando(13) As Byte

    Sub New()
        badge(0) = 25
        telecomando(0) = 14
    End Sub

    Public Overrides Function Rispondi(frame As List(Of Byte)) As Byte()
        If frame.Count < frame(0) OrElse frame.Count < 2 Then Return Nothing
        Select Case frame(1)
            Case 210 : Return CType(badge.Clone(), Byte()) ' read the badge or service card
            Case 100 ' write block frame(5) (1-5) of the badge: [14,100,1,1,1,block,user code x4,data x4]
                If frame(5) >= 1 AndAlso frame(5) <= 5 Then frame.CopyTo(10, badge, frame(5) * 4 - 3, 4)
                Return CType(badge.Clone(), Byte())
            Case 230 : Return CType(telecomando.Clone(), Byte()) ' read the remote
            Case 240 ' write the remote: [9,240,10|20,three codes] or [9,240,40,position hi,lo,0,0,0,0]
                If frame(2) = 40 Then
                    Dim posizione = frame(3) * 256 + frame(4)
                    telecomando(9) = CByte(posizione >> 4 And &HFF)
                    telecomando(10) = CByte(telecomando(10) And &HF Or (posizione And &HF) << 4)
                Else
                    frame.CopyTo(3, telecomando, 1, 6)
                End If
                Return CType(telecomando.Clone(), Byte())
            Case 200 : Return {2, 160} ' stop
        End Select
        Return {}
    End Function

End Class
