' Device stand-in: the bus node (Nodo Usb). Frame [node,len,cmd,data...,XOR of the earlier bytes], len = all its bytes.
Public Class Nodo
    Inherits Famiglia

    Public Overrides Function Rispondi(frame As List(Of Byte)) As Byte()
        If frame.Count < 3 OrElse frame.Count < frame(1) Then Return Nothing
        If frame.Aggregate(Function(a, b) a Xor b) <> 0 Then Return {}
        Select Case frame(2)
            Case &HA : Return frame.ToArray() ' presence probe [n,04,0A,x]: 4-byte echo
        End Select
        Return {}
    End Function

End Class
