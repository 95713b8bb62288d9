' Device stand-in: the frames of a device family. A type with no family yet answers nothing.
Public Class Famiglia

    ''' <summary>The reply to the frame received so far: Nothing while it goes on, an empty array for a frame ended with no reply.</summary>
    Public Overridable Function Rispondi(frame As List(Of Byte)) As Byte()
        Return Nothing
    End Function

    ''' <summary>A line typed on the stand-in's standard input; a family that takes none ignores it.</summary>
    Public Overridable Sub Digitato(riga As String)
    End Sub

    Public Shared Function Crea(tipo As String) As Famiglia
        Select Case tipo
            Case "ND" : Return New Nodo
            Case "MS", "LAN" : Return New Master(tipo = "LAN")
            Case "PR" : Return New Programmatore
            Case "GS", "AL" : Return New Gsm
            Case Else : Return New Famiglia
        End Select
    End Function

End Class
