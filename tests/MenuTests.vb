''' <summary>The start: Form_Menu finds Dati.mdb and opens each screen in its mode.</summary>
Public Class MenuTests
    Implements IDisposable

    ''' <summary>
    ''' The menu under test; Apri sets it, so each test calls FreshFolder before Apri to get the
    ''' working folder and connection string in place before Load runs.
    ''' </summary>
    Private m As Form_Menu

    Private Sub Apri()
        m = New Form_Menu()
        m.Show()
        ' Pumps the message loop for 100 ms so that Load and the first paint have run before the
        ' test asserts anything.
        Attendi(100)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot, because disposing a form takes it out of Application.OpenForms
        ' while the loop is still walking it.
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    Private Shared Function Aperta(nome As String) As Form
        ' Only visible forms count, so a screen that has been closed but not yet disposed is not
        ' taken for an open one.
        Return Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = nome AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub Load_trova_Dati_mdb_e_imposta_la_connessione()
        Dim folder = FreshFolder()
        ' With the setting blanked, the check below can pass only if Load itself rebuilt the
        ' connection string from the working folder.
        WelneRen.My.MySettings.Default("DatiConnectionString") = ""
        Apri()
        Assert.Empty(Messaggi)
        Assert.True(m.Visible)
        Assert.Contains(folder & "\Dati.mdb", WelneRen.My.MySettings.Default.DatiConnectionString)
        ' Reading the Setup table through the generated adapter shows that the rebuilt connection
        ' string really opens the database.
        Assert.Equal(1, New DatiDataSetTableAdapters.SetupTableAdapter().GetData().Count)
    End Sub

    <Fact>
    Public Sub Senza_Dati_mdb_avvisa_e_si_chiude()
        FreshFolder()
        ' The relative path works because FreshFolder made the new folder the working directory.
        File.Delete("Dati.mdb")
        ' Started as the program starts, with Form_Menu as the application's main form; still open after 3 s, it is closed here.
        Dim aperto As Boolean
        Dim t As New Timer With {.Interval = 3000, .Enabled = True}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               aperto = True
                               Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(x) x.Close())
                           End Sub
        ' Run blocks until the main form closes; if the menu closes itself on the missing file,
        ' the timer never fires and aperto stays False.
        Call New WelneRen.My.MyApplication().Run({})
        ' Disposes the timer in case it never ticked, so it cannot fire in a later test.
        t.Dispose()
        Assert.Equal({"File non Trovato !!!"}, Messaggi)
        Assert.False(aperto)
    End Sub

    <Fact>
    Public Sub Ogni_pulsante_apre_la_sua_schermata_nel_suo_modo()
        FreshFolder()
        Apri()
        ' Each tuple holds the button, the PABX_GSM value expected after the click (Nothing skips
        ' the check), the form name, and the expected caption (Nothing skips it); Gsm and
        ' Sicurezza open the same form and differ only in PABX_GSM.
        Dim casi = {(m.Gsm, "GSMACCESS", "Form_Gsm", Nothing), (m.Sicurezza, "GSMSIC", "Form_Gsm", Nothing), (m.Citotel, "GSMVOX", "Form_Citofonia", "Gsm Vox (Citotel)"),
                    (m.Pabx, "PABXVOX", "Form_Citofonia", "Pabx Vox"), (m.Controllo, Nothing, "Form_MappeNodi", Nothing), (m.Archivi, Nothing, "Form_Programmatore", Nothing)}
        For Each caso In casi
            caso.Item1.PerformClick()
            ' Waits up to 2 s but stops as soon as the screen is visible.
            Attendi(2000, Function() Aperta(caso.Item3) IsNot Nothing)
            Dim f = Aperta(caso.Item3)
            Assert.NotNull(f)
            If caso.Item2 IsNot Nothing Then Assert.Equal(caso.Item2, PABX_GSM)
            If caso.Item4 IsNot Nothing Then Assert.Equal(caso.Item4, f.Text)
            ' Citotel and Pabx share Form_Citofonia, so each screen is closed before the next
            ' click to keep Aperta from finding the previous one.
            f.Close()
            Attendi(100)
        Next
    End Sub

    <Fact>
    Public Sub ParametriSW_apre_Form_info_modale_ed_Esci_chiude_il_menu()
        FreshFolder()
        Apri()
        Dim vista As Boolean
        ' The info screen is shown modally and blocks PerformClick, so this timer polls from
        ' inside the modal loop, records Modal and closes the form, which lets the click return.
        Dim t As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler t.Tick, Sub()
                               Dim info = Aperta("Form_info")
                               If info Is Nothing Then Return
                               vista = info.Modal
                               t.Dispose()
                               info.Close()
                           End Sub
        m.ParametriSW.PerformClick()
        Assert.True(vista)
        m.Esci.PerformClick()
        ' Esci must dispose the menu, not just hide it.
        Assert.True(m.IsDisposed)
    End Sub

End Class
