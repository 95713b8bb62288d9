Imports WelneRen.DatiDataSetTableAdapters

Public Class MappeTests

    Private Shared ReadOnly Risposte As New Queue(Of String)
    Private Shared WithEvents Dialoghi As Timer

    Private Shared Sub Foto(nome As String)
        Using p = Process.Start("import", "-window root /tmp/mj/" & nome & ".png")
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Answers the InputBox (a plain Form with a TextBox) with the next text in Risposte.</summary>
    Private Shared Sub Dialoghi_Tick(sender As Object, e As EventArgs) Handles Dialoghi.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType() Is GetType(Form) AndAlso x.Controls.OfType(Of TextBox).Any()).ToList()
            f.Controls.OfType(Of TextBox).First().Text = If(Risposte.Count > 0, Risposte.Dequeue(), "")
            f.DialogResult = DialogResult.OK
        Next
    End Sub

    Private Shared Function Apri() As Form_MappeNodi
        FreshFolder()
        Risposte.Clear()
        If Dialoghi Is Nothing Then Dialoghi = New Timer With {.Interval = 50, .Enabled = True}
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        Dim f = WelneRen.My.MyProject.Forms.Form_MappeNodi
        f.Show()
        Attendi(500)
        Return f
    End Function

    Private Shared Sub Clic(c As Control)
        c.Focus()
        CType(c, Button).PerformClick()
        Attendi(200)
    End Sub

    Private Shared Function Nodi() As IEnumerable(Of DatiDataSet.NodoRow)
        Return New NodoTableAdapter().GetData()
    End Function

    Private Shared Sub Evento(c As Control, nome As String, e As EventArgs)
        c.Focus()
        c.GetType().GetMethod("On" & nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Attendi(200)
    End Sub

    ''' <summary>Runs apri, which opens a modal form whose type is named nome, and acts on that form from inside its modal loop; the form is closed afterwards if agisci left it open.</summary>
    Private Shared Sub Modale(apri As Action, nome As String, agisci As Action(Of Form))
        Dim errore As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using attesa As New Timer With {.Interval = 100}
            AddHandler attesa.Tick, Sub()
                                        Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.GetType().Name = nome AndAlso x.Visible)
                                        If d Is Nothing Then Return
                                        attesa.Stop()
                                        Try
                                            agisci(d)
                                        Catch ex As Exception
                                            errore = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                        End Try
                                        If Not d.IsDisposed Then d.Close()
                                    End Sub
            attesa.Start()
            apri()
        End Using
        If errore IsNot Nothing Then errore.Throw()
    End Sub

    ''' <summary>Types file into the file dialog d that apri opens and presses its Save/Open button.</summary>
    Private Shared Sub ScegliFile(apri As Action, d As FileDialog, file As String)
        Modale(apri, "DialogForm", Sub(x)
                                       Dim campo = Function(n As String) GetType(FileDialog).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d)
                                       CType(campo("fileNameComboBox"), ComboBox).Text = file
                                       CType(campo("openSaveButton"), Button).PerformClick()
                                   End Sub)
    End Sub

    Private Shared Function SqlX(comando As String) As String
        Using p = Process.Start(New ProcessStartInfo("sqlite3", "Dati.mdb") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
            p.StandardInput.Write(comando)
            p.StandardInput.Close()
            Dim testo = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return testo
        End Using
    End Function

    <Fact>
    Public Sub Esplora()
        Dim f = Apri()
        Dim log As New List(Of String)
        Try
            Risposta = MsgBoxResult.Yes
            Clic(f.Button_Nuovo_Nodo)
            Clic(f.Button_Nuovo_Nodo)
            Sql("INSERT INTO Periferiche (Tipo,Numero,Descrizione,Nodo,Attuatore,Posizione_X,Posizione_Y) VALUES ('REL-02',1,'Luce',1,1,30,40),('REL-02-I1',3,'Tasto',1,1,226,40); INSERT INTO Azione (Nodo,Periferica,Dato_H,Dato_L,ID_Periferica) SELECT 1,1,'RL ON','',MAX(ID_Periferiche) FROM Periferiche; INSERT INTO Azione (Nodo,Periferica,Dato_H,Dato_L,ID_Periferica) SELECT 2,251,'RL OFF','',MAX(ID_Periferiche) FROM Periferiche;")
            Clic(f.Controls("Pictur_nodo2"))
            Risposte.Enqueue("Bagno")
            Clic(f.Button_Clona)
            f.Nodi_abilitati.SelectedIndex = 0
            Attendi(300)
            log.Add(String.Join(",", Nodi().Select(Function(n) n.ID_Nodo & ":" & n.Numero & ":" & n.Descrizione)))
            log.Add(String.Join(" , ", New PerifericheTableAdapter().GetData().AsEnumerable().Select(Function(n) String.Join(":", n.ItemArray))))
            log.Add(String.Join(" , ", New AzioneTableAdapter().GetData().AsEnumerable().Select(Function(n) String.Join(":", n.ItemArray))))
            log.Add(f.Controls("Etichetta_nodo2").Text)
        Finally
            log.AddRange(Messaggi)
            File.WriteAllLines("/tmp/mj/msg.txt", log)
            f.Dispose()
        End Try
    End Sub

End Class
