' Stand-in for SerialPort members that fail under Mono. DiscardNull and ReceivedBytesThreshold throw
' NotImplementedException there (init_com sets both to .NET's defaults). DiscardOutBuffer on a pty drops the frame
' that Write has just handed over, which .NET's Write would have sent already, so here it has nothing to drop.
' Modulo's "New SerialPort" binds to this class: a type of the program's namespace comes before the imported
' System.IO.Ports.
Public Class SerialPort
    Inherits IO.Ports.SerialPort

    Public Shadows Property DiscardNull As Boolean
    Public Shadows Property ReceivedBytesThreshold As Integer = 1

    Public Shadows Sub DiscardOutBuffer()
    End Sub

End Class
