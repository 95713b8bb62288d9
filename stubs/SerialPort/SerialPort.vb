' Stand-in for SerialPort members that fail under Mono. DiscardNull and ReceivedBytesThreshold throw
' NotImplementedException there (init_com sets both to .NET's defaults). DiscardOutBuffer on a pty drops the frame
' that Write has just handed over, which .NET's Write would have sent already, so here it has nothing to drop.
' Modulo's "New SerialPort" binds to this class: a type of the program's namespace comes before the imported
' System.IO.Ports. Mono never raises DataReceived either: while a handler is attached, a poll of BytesToRead raises it.
Public Class SerialPort
    Inherits IO.Ports.SerialPort

    Public Shadows Property DiscardNull As Boolean
    Public Shadows Property ReceivedBytesThreshold As Integer = 1

    Public Shadows Sub DiscardOutBuffer()
    End Sub

    Private ricezione As IO.Ports.SerialDataReceivedEventHandler

    Public Shadows Custom Event DataReceived As IO.Ports.SerialDataReceivedEventHandler
        AddHandler(ByVal value As IO.Ports.SerialDataReceivedEventHandler)
            If ricezione Is Nothing Then
                Dim poll As New Threading.Thread(AddressOf Ascolta) With {.IsBackground = True}
                poll.Start()
            End If
            ricezione = CType([Delegate].Combine(ricezione, value), IO.Ports.SerialDataReceivedEventHandler)
        End AddHandler
        RemoveHandler(ByVal value As IO.Ports.SerialDataReceivedEventHandler)
            ricezione = CType([Delegate].Remove(ricezione, value), IO.Ports.SerialDataReceivedEventHandler)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As IO.Ports.SerialDataReceivedEventArgs)
            If ricezione IsNot Nothing Then ricezione(sender, e)
        End RaiseEvent
    End Event

    Private Sub Ascolta()
        Threading.Thread.Sleep(20)
        Do While ricezione IsNot Nothing
            Try
                If IsOpen AndAlso BytesToRead > 0 Then RaiseEvent DataReceived(Me, Nothing)
            Catch ex As IO.IOException ' the device went away: the poll ends, as .NET's event thread does
                Exit Do
            End Try
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Class
