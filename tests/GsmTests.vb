Imports WelneRen.DatiDataSetTableAdapters

''' <summary>Form_Gsm's jobs that need no hardware, driven like a user against a fresh Dati.mdb, in the mode the menu sets (PABX_GSM).</summary>
Public Class GsmTests
    Implements IDisposable

    Private f As Form_Gsm
    Private Shared ReadOnly Risposte As New Queue(Of String)
    Private Shared WithEvents Dialoghi As Timer

    ''' <summary>Answers the InputBox (a plain Form with a TextBox) with the next text in Risposte.</summary>
    Private Shared Sub Dialoghi_Tick(sender As Object, e As EventArgs) Handles Dialoghi.Tick
        For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox).Any()).ToList()
            d.Controls.OfType(Of TextBox).First().Text = If(Risposte.Count > 0, Risposte.Dequeue(), "")
            d.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Sub Apri(modo As String)
        FreshFolder()
        Risposte.Clear()
        If Dialoghi Is Nothing Then Dialoghi = New Timer With {.Interval = 50, .Enabled = True}
        PABX_GSM = modo
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        f = New Form_Gsm()
        f.Show()
        Attendi(300)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Shared Function Personale() As DatiDataSet.PersonaleDataTable
        Return New PersonaleTableAdapter().GetData()
    End Function

    Private Sub Nuovi(n As Integer)
        Risposte.Enqueue(CStr(n))
        f.Tasto_nuovo.PerformClick()
    End Sub

    ''' <summary>Types v into a cell of the user grid, as the user would.</summary>
    Private Sub Scrivi(riga As Integer, colonna As String, v As String)
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(riga).Cells(colonna)
        f.Data_Utenti.BeginEdit(True)
        f.Data_Utenti.EditingControl.Text = v
        f.Data_Utenti.EndEdit()
    End Sub

    Private Function Interni() As String()
        Return Personale().OrderBy(Function(r) Val(r.Interno_Gsm)).Select(Function(r) r.Interno_Gsm & " " & r.Intestazione & " " & If(r.IsTelefonoNull, "", r.Telefono)).ToArray()
    End Function

    <Fact>
    Public Sub Utenti_nuovi_modificati_salvati_eliminati()
        Apri("GSMACCESS")
        Nuovi(2)
        Assert.Equal({"0 Installatore ", "1 Gsm - 1 Telefono", "2 Gsm - 2 Telefono"}, Interni())
        Assert.Equal(3, f.Data_Utenti.Rows.Count)

        f.Button_modifica_utenti.PerformClick()
        Scrivi(1, "Telefono", "3331234567")
        Scrivi(1, "Intestazione", "Cancello Garage")
        Scrivi(2, "Interno_Gsm", "7")
        f.Tasto_salva.PerformClick()
        Assert.Equal({"0 Installatore ", "1 Cancello Gar 3331234567", "7 Gsm - 2 Telefono"}, Interni())
        Assert.False(f.Tasto_salva.Visible)
        Assert.True(f.Data_Utenti.ReadOnly)

        Risposta = MsgBoxResult.Yes
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(1).Cells("Intestazione")
        f.Tasto_elimina.PerformClick()
        Assert.Equal({"0 Installatore ", "7 Gsm - 2 Telefono"}, Interni())
        Assert.Equal(2, f.Data_Utenti.Rows.Count)
        Nuovi(1)
        Assert.Equal("8 Gsm - 8 Telefono", Interni().Last())
    End Sub

    <Fact>
    Public Sub Utenti_i_controlli_rifiutano_telefono_e_posizione_errati()
        Apri("GSMSIC")
        Nuovi(9)
        Assert.Empty(Personale())
        Assert.Equal("Max Utenti 8  Inseribili !!!", f.Messaggio.Text)
        Nuovi(2)
        f.Button_modifica_utenti.PerformClick()
        Scrivi(1, "Telefono", "3331234567")
        f.Tasto_salva.PerformClick()

        f.Button_modifica_utenti.PerformClick()
        Scrivi(2, "Telefono", "+39333")
        Assert.Equal("Il telefono non è scritto in un formato corretto!", f.Messaggio.Text)
        Scrivi(2, "Telefono", "3331234567")
        Assert.Equal("Il N.Telefonico esiste in elenco !!!", f.Messaggio.Text)
        Scrivi(2, "Interno_Gsm", "1001")
        Assert.Equal("Numero Interno non compreso tra 0 e 1000 !", f.Messaggio.Text)
        Scrivi(2, "Interno_Gsm", "1")
        Assert.Equal("Numero Interno esistente in elenco!", f.Messaggio.Text)
        f.Tasto_salva.PerformClick()
        Assert.Equal({"0 Installatore ", "1 Gsm - 1 3331234567", "2 Gsm - 2 Telefono"}, Interni())

        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(0).Cells("Intestazione")
        f.Tasto_elimina.PerformClick()
        Assert.Equal("Utente <0> Di stistema non puoi Eliminare !!!", f.Messaggio.Text)
        Assert.Equal(3, Personale().Count)
        Assert.Empty(Messaggi)
    End Sub
End Class
