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
        GetType(Control).GetMethod("On" & nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
        Attendi(200)
    End Sub

    <Fact>
    Public Sub Esplora()
        Dim f = Apri()
        Dim log As New List(Of String)
        Try
            Risposta = MsgBoxResult.Yes
            Clic(f.Button_Nuovo_Nodo)
            Clic(f.Controls("Pictur_nodo1"))
            Clic(f.Button_Aggiorna)
            Attendi(1000)
            Dim m = Application.OpenForms.OfType(Of Form_Mappe)().Single()
            Foto("m1")
            Clic(m.Button_inserisci_nuove)
            Foto("m2")
            Dim riga = m.Lista_Periferiche.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Tipo").Value) = "REL-02")
            m.Lista_Periferiche.CurrentCell = riga.Cells("Tipo")
            Risposte.Enqueue("2")
            Evento(m.Lista_Periferiche, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            Foto("m3")
            log.Add(String.Join(",", New PerifericheTableAdapter().GetData().AsEnumerable().Select(Function(n) n("ID_Periferiche") & ":" & n("Nodo") & ":" & n("Numero") & ":" & n("Tipo") & ":" & n("Descrizione") & ":" & n("Attuatore"))))
            Clic(m.Button_elenco)
            Clic(m.Button_modifica_etichette)
            Foto("m4")
            log.Add(m.Lista_Comandi.Rows.Count.ToString())
            Dim cella = m.Lista_Comandi.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("Numero").Value) = 1).Cells("Descrizione")
            m.Lista_Comandi.CurrentCell = cella
            m.Lista_Comandi.BeginEdit(True)
            m.Lista_Comandi.EditingControl.Text = "Luce sala da pranzo"
            m.Lista_Comandi.EndEdit()
            Clic(m.Button_salva_etichette)
            log.Add(String.Join(",", New PerifericheTableAdapter().GetData().AsEnumerable().Select(Function(n) n("ID_Periferiche") & ":" & n("Descrizione"))))
            Foto("m5")
            Clic(m.Chiudi_elenco_perif)
            Dim icona = m.Controls("Icona7")
            Evento(icona, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Foto("m6")
            Clic(m.Button_Azioni)
            Foto("m7")
            m.Nodo_edit1.SelectedIndex = 0
            Attendi(100)
            log.Add(String.Join("|", m.Periferica_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            m.Periferica_Edit1.SelectedIndex = 1
            Attendi(100)
            log.Add(String.Join("|", m.Dato_H_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            m.Dato_H_Edit1.SelectedIndex = 0
            Attendi(100)
            log.Add(String.Join("|", m.Dato_L_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            Foto("m8")
            log.Add(String.Join(";", m.GroupBox_Inserisci_Azioni.Visible, m.GroupBox_Inserisci_Azioni.Location, m.Sal_Elim_Azione.CanSelect, m.Sal_Elim_Azione.Visible, m.Dato_L_Edit1.Enabled, m.Periferica_Edit1.Enabled, m.Dato_H_Edit1.Enabled, m.Nodo_edit1.SelectedIndex, m.Width))
            Clic(m.Sal_Elim_Azione)
            log.Add(String.Join(",", New AzioneTableAdapter().GetData().AsEnumerable().Select(Function(n) n("Nodo") & ":" & n("Periferica") & ":" & n("Dato_H") & ":" & n("Dato_L") & ":" & n("ID_Periferica"))))
            Foto("m9")
            log.Add(m.Messaggio.Text)
            Clic(m.Chiudi_azioni)
            Evento(m.Controls("Icona11"), "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Clic(m.Button_Elimina)
            log.Add(String.Join(",", New PerifericheTableAdapter().GetData().AsEnumerable().Select(Function(n) n("ID_Periferiche") & ":" & n("Posizione_X"))))
            Foto("m10")
        Finally
            log.AddRange(Messaggi)
            File.WriteAllLines("/tmp/mj/msg.txt", log)
            For Each x In Application.OpenForms.OfType(Of Form_Mappe)().ToList() : x.Dispose() : Next
            f.Dispose()
        End Try
    End Sub

End Class
