Imports System.Text
Imports System.Drawing
''' <summary>Form_Gsm's device jobs, driven like a user against the GSM module stand-in on COM7, in the mode the menu sets (PABX_GSM): what the module received and what came back.</summary>
Public Class GsmDeviceTests
    Implements IDisposable

    Private f As Form_Gsm
    Private modulo As Process

    ''' <summary>Opens the form in modo with a module of type tipo on COM7, on an Italian PC (the program writes and parses dd/MM/yyyy).</summary>
    Private Sub Apri(modo As String, tipo As String)
        FreshFolder()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        If tipo IsNot Nothing Then modulo = AvviaDispositivo(tipo, "COM7")
        PABX_GSM = modo
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        f = New Form_Gsm()
        f.Show()
        Attendi(300)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If porta_rs232 IsNot Nothing Then porta_rs232.Close()
        f.Dispose()
        If modulo IsNot Nothing Then FermaDispositivo(modulo)
    End Sub

    ''' <summary>Goes to the tab that holds b and clicks it.</summary>
    Private Sub Clic(b As Control)
        Dim c = b.Parent
        Do While c IsNot Nothing
            If TypeOf c Is TabPage Then CType(c.Parent, TabControl).SelectedTab = c
            c = c.Parent
        Loop
        CType(b, Object).PerformClick()
        Attendi(50)
    End Sub

    ''' <summary>The first device job with no link shows the port list; picking the module's port connects.</summary>
    Private Sub Collega(b As Button, voce As String)
        Clic(b)
        Assert.True(f.seriale_setup.Visible)
        f.seriale_setup.SelectedItem = voce
        Attendi(100)
    End Sub

    <Fact>
    Public Sub Orologio_letto_impostato_dal_pc_e_scritto()
        Apri("GSMACCESS", "GS")
        Collega(f.Orario_gsm, "COM7 - Gsm Usb")
        Assert.False(stati_off_line)
        Assert.Equal("Gsm Usb", f.Label_ID_nodo.Text)
        Clic(f.Button_ora_day)
        Clic(f.Orario_gsm_modifica)
        Clic(f.Orario_gsm)
        Assert.Equal(Format(Now, "HH.mm"), f.Ora_gsm.Text)
        Assert.Equal(Format(Today, "dd/MM/yyyy"), f.Data_gsm.Text)
        Assert.Equal(f.Scegli_settimana.SelectedItem, f.Settimana.Text)
        Assert.Equal((Weekday(Today) + 5) Mod 7, f.Scegli_settimana.SelectedIndex)
        Assert.Equal({"C8 0A 04 00 " & Esa(Now.Minute, Now.Hour, (Weekday(Today) + 5) Mod 7 + 1, Today.Day, Today.Month, Today.Year - 2000), "C8 03 05"}, Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Comandi_AT_sim_operatori_segnale_sms_bluetooth()
        Apri("GSMACCESS", "GS")
        Collega(f.Livello, "COM7 - Gsm Usb")
        Clic(f.Livello)
        Assert.Equal({Color.Red, Color.Yellow, Color.GreenYellow, Color.Transparent}, {f.Tacca_1.BackColor, f.Tacca_2.BackColor, f.Tacca_3.BackColor, f.Tacca_4.BackColor})
        f.Pin.Text = "1234"
        Clic(f.Button_sblocca_sim)
        Clic(f.ButtonPIN)
        Clic(f.Verifica_pin)
        Clic(f.Lista_Operatori)
        Clic(f.Operatore_usato)
        f.Pin_blutooth.Text = "Cancello"
        Clic(f.Button_associa_blu)
        Clic(f.Button_verifica_blu)
        f.Numero_admin.Text = "3331234567"
        Clic(f.Button_mex_pred)
        Attendi(1000)
        Dim testo = Encoding.ASCII.GetString(Ricevuti("COM7").SelectMany(Function(r) r.Split(" "c)).Select(Function(h) Convert.ToByte(h, 16)).ToArray())
        Assert.Equal("", testo)
        Assert.Equal("", f.Terminale.Text)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Id_e_numero_di_serie_scritti_e_riletti()
        Apri("GSMSIC", "AL")
        Collega(f.Button_Leggi_ID, "COM7 - GsmSic Usb")
        f.TextBox_ID_App.Text = "5"
        Clic(f.Button_scrivi_ID)
        Clic(f.Button_Leggi_ID)
        Assert.Equal("5", f.TextBox_ID_APP_2.Text)
        f.TextBox_serial.Text = "SN-0042"
        Clic(f.Button_Scrivi_serial)
        f.TextBox_serial.Text = ""
        Clic(f.Button_Leggi_Serial)
        Assert.Equal("SN-0042", f.TextBox_serial.Text)
        Assert.Equal("", String.Join("|", Ricevuti("COM7")))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Archivio_eventi_letto()
        Apri("GSMACCESS", "GS")
        Collega(f.Button_ricevi_archivio, "COM7 - Gsm Usb")
        Risposta = MsgBoxResult.Yes
        Clic(f.Button_ricevi_archivio)
        Assert.Equal(250, f.Lista_Storico_Gsm.Rows.Count)
        Assert.Equal(250, Ricevuti("COM7").Length)
        Assert.Equal({"C8 06 01 7D 00 40", "C8 06 01 BB 40 40"}, {Ricevuti("COM7").First, Ricevuti("COM7").Last})
        Assert.Equal({"Attenzione i dati verranno sovrascritti! Vuoi continuare"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Test_ingressi_uscite_e_analogico()
        Apri("GSMACCESS", "GS")
        Collega(f.Avvia_Stop_Test_Ingressi, "COM7 - Gsm Usb")
        Clic(f.Avvia_Stop_Test_Ingressi)
        Assert.Equal("Stop", f.Avvia_Stop_Test_Ingressi.Text)
        Clic(f.Attiva_Uscita_1)
        Assert.Equal(Color.Red, f.Attiva_Uscita_1.BackColor)
        Clic(f.Avvia_Stop_Test_Ingressi)
        Assert.Equal("", String.Join("|", Ricevuti("COM7")))
        Assert.Empty(Messaggi)
    End Sub

    Private Shared Function Esa(ParamArray b As Integer()) As String
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

End Class
