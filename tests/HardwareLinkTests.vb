''' <summary>The serial link through Modulo as the forms call it, against the device stand-in: port list, init_com, the node's presence probe and its timeout.</summary>
Public Class HardwareLinkTests

    <Fact>
    Public Sub Il_nodo_sulla_porta_elencata_risponde_alla_sonda()
        ' No device is started on COM9 in the last test, so only the ports started here with
        ' AvviaDispositivo should show up in the list.
        FreshFolder()
        Dim nodo = AvviaDispositivo("ND", "COM7")
        Try
            Dim porte As New ComboBox()
            Prepara_Rotolo_Seriali(porte, False)
            ' Prepara_Rotolo_Seriali fills the ComboBox with plain strings. The check compares
            ' them in order, so the TCP entry must come before the port entry.
            Assert.Equal({"TCP - App Remoto", "COM7 - Nodo Usb"}, porte.Items.Cast(Of String)())

            init_com("COM7", 38400)
            Assert.False(stati_off_line)
            Assert.True(porta_rs232.IsOpen)

            Assert.True(presenza_rs232_nodo(5))
            Assert.Equal(New Byte() {5, 4}, Var_instring.Take(2))
            ' Only the first two reply bytes are fixed. The log's second line is rebuilt from the
            ' first four bytes of Var_instring as space-separated two-digit hex, so the log must
            ' hold exactly these two lines.
            Assert.Equal({"< 05 04 0A 0B", "> " & String.Join(" ", Var_instring.Take(4).Select(Function(b) b.ToString("X2")))}, File.ReadAllLines("COM7.log"))
        Finally
            ' Closing in Finally keeps a failed assertion from leaving the port open before the
            ' device is stopped.
            porta_rs232.Close()
            FermaDispositivo(nodo)
        End Try
    End Sub

    <Fact>
    Public Sub Senza_risposta_la_sonda_finisce_in_timeout()
        FreshFolder()
        Dim muto = AvviaDispositivo("XX", "COM8") ' a device type that answers nothing
        Try
            init_com("COM8", 38400)
            Dim inizio = Date.Now
            Assert.False(presenza_rs232_nodo(5))
            Assert.True((Date.Now - inizio).TotalMilliseconds >= 700) ' two 400 ms read timeouts
            ' The failed probe shows in the return value and in time_out_rs232, and n_read_com
            ' stays 0 because no byte arrived.
            Assert.True(time_out_rs232)
            Assert.Equal(0, n_read_com)
        Finally
            porta_rs232.Close()
            FermaDispositivo(muto)
        End Try
    End Sub

    <Fact>
    Public Sub Una_porta_assente_lascia_fuori_linea()
        FreshFolder()
        ' Nothing answers on COM9, so init_com sets stati_off_line and adds exactly one message
        ' instead of throwing.
        init_com("COM9", 38400)
        Assert.True(stati_off_line)
        Assert.False(porta_rs232.IsOpen)
        Assert.Single(Messaggi)
    End Sub

End Class
