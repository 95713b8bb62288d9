<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What every test starts from: a fresh Dati.mdb, made from src/Dati.sql, and the program's Resources folder, in a folder of its own that becomes the working directory, with the connection string that Form_Menu sets; message boxes and InputBoxes answered; device stand-ins.</summary>
Public Module TestSupport

    Public ReadOnly SourceDir As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../src"))
    Public ReadOnly StandInExe As String = Path.GetFullPath(Path.Combine(SourceDir, "../stubs/DeviceStandIn/bin/Debug/net48/DeviceStandIn.exe"))

    ''' <summary>The texts of the message boxes shown since FreshFolder, each answered with Risposta.</summary>
    Public ReadOnly Messaggi As New List(Of String)
    Public Risposta As MsgBoxResult = MsgBoxResult.Ok
    ''' <summary>The answers to the next message boxes, in order; Risposta once they run out.</summary>
    Public ReadOnly RisposteMsgBox As New Queue(Of MsgBoxResult)
    ''' <summary>The texts typed into the next InputBoxes (Mono's InputBox is a plain Form with a TextBox); "" once they run out.</summary>
    Public ReadOnly Risposte As New Queue(Of String)
    Private WithEvents Risponditore As Timer

    Public Function FreshFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "welneren-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Using p = Process.Start(New ProcessStartInfo("sh", "-c ""sqlite3 Dati.mdb < '" & Path.Combine(SourceDir, "Dati.sql") & "'; ln -s '" & Path.Combine(SourceDir, "bin/Debug/net48/Resources") & "' Resources""") With {.WorkingDirectory = folder, .UseShellExecute = False})
            p.WaitForExit()
        End Using
        Directory.SetCurrentDirectory(folder)
        WelneRen.My.MySettings.Default("DatiConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & folder & "\Dati.mdb;Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
        Messaggi.Clear()
        Risposta = MsgBoxResult.Ok
        Risposte.Clear()
        RisposteMsgBox.Clear()
        If Risponditore IsNot Nothing Then Risponditore.Dispose()
        Risponditore = New Timer With {.Interval = 50, .Enabled = True}
        Return folder
    End Function

    Private Sub Risponditore_Tick(sender As Object, e As EventArgs) Handles Risponditore.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name = "MessageBoxForm").ToList()
            Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
            f.DialogResult = CType(If(RisposteMsgBox.Count > 0, RisposteMsgBox.Dequeue(), Risposta), DialogResult)
            f.Close()
        Next
        For Each d In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox)().Any()).ToList()
            d.Controls.OfType(Of TextBox)().First().Text = If(Risposte.Count > 0, Risposte.Dequeue(), "")
            d.DialogResult = DialogResult.OK
        Next
    End Sub

    ''' <summary>Lets the forms' events and timers run for ms milliseconds, or until done() holds.</summary>
    Public Sub Attendi(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        Dim fine = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < fine AndAlso (done Is Nothing OrElse Not done())
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Starts the device stand-in of type tipo (ND, MS, GS, AL, PR, ...) on port (COMn in the working directory, or host:port).</summary>
    Public Function AvviaDispositivo(tipo As String, porta As String) As Process
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & StandInExe & """ " & tipo & " " & porta) With {.WorkingDirectory = Directory.GetCurrentDirectory(), .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        Assert.Equal("ready", p.StandardOutput.ReadLine())
        Return p
    End Function

    Public Sub FermaDispositivo(p As Process)
        p.StandardInput.Close()
        p.WaitForExit(5000)
    End Sub

    ''' <summary>The frames the stand-in on porta has received, as hex lines.</summary>
    Public Function Ricevuti(porta As String) As String()
        If Not File.Exists(porta & ".log") Then Return {}
        Return File.ReadAllLines(porta & ".log").Where(Function(r) r.StartsWith("<")).Select(Function(r) r.Substring(2)).ToArray()
    End Function

    ''' <summary>Answers the next file dialog with nome, as a user typing it and pressing Save/Open; in full, as Mono's dialog opens in the folder used last.</summary>
    Public Sub RispondiFile(nome As String)
        Dim t As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().FullName.StartsWith("System.Windows.Forms.CommonDialog"))
                               If d Is Nothing OrElse Not d.Visible Then Return
                               t.Dispose()
                               d.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.GetFullPath(nome)
                               CType(d.AcceptButton, Button).PerformClick()
                           End Sub
    End Sub

    ''' <summary>Raises a control's event as the user's mouse or keyboard would, through its On... method (metodo).</summary>
    Public Sub Evento(c As Control, metodo As String, e As EventArgs)
        c.GetType().GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>Types v into a cell of a grid, as the user would.</summary>
    Public Sub ScriviCella(griglia As DataGridView, riga As Integer, colonna As String, v As String)
        griglia.CurrentCell = griglia.Rows(riga).Cells(colonna)
        griglia.BeginEdit(True)
        griglia.EditingControl.Text = v
        griglia.EndEdit()
    End Sub

    ''' <summary>Adds a row with the given column/value pairs to the table and returns it.</summary>
    Public Function Riga(tabella As DataTable, ParamArray colonneValori() As Object) As DataRow
        Dim r = tabella.NewRow()
        For i = 0 To colonneValori.Length - 1 Step 2
            r(CStr(colonneValori(i))) = colonneValori(i + 1)
        Next
        tabella.Rows.Add(r)
        Return r
    End Function

    Public Sub Sql(comando As String)
        Using p = Process.Start(New ProcessStartInfo("sqlite3", "Dati.mdb """ & comando & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
    End Sub

End Module
