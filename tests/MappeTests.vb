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

    <Fact>
    Public Sub Esplora()
        Dim f = Apri()
        Dim log As New List(Of String)
        Try
            Risposta = MsgBoxResult.Yes
            Clic(f.Button_Nuovo_Nodo)
            Clic(f.Master_sede_1)
            Clic(f.Button_Parametri)
            log.Add(String.Join(",", f.TabControl_SET.TabPages.Cast(Of TabPage).Select(Function(t) t.Text)))
            f.TabControl_SET.SelectedTab = f.TabPage6
            Attendi(200)
            Foto("w1")
            f.Ip_posta1.Text = "192" : f.Ip_posta2.Text = "168" : f.Ip_posta3.Text = "1" : f.Ip_posta4.Text = "10"
            f.Porta_posta.Text = "587"
            f.User_posta.Text = "mario"
            f.Pw_posta.Text = "segreta"
            f.Mittente_posta.Text = "casa@example.org"
            f.Chek_Notifiche_allarmi.Checked = True
            f.Chek_Rele_Buzzer.Checked = True
            log.Add(f.Nodo_edit1.Items.Count.ToString())
            f.Nodo_edit1.SelectedIndex = 0
            Attendi(100)
            log.Add(String.Join("|", f.Periferica_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            f.Periferica_Edit1.SelectedIndex = 0
            Attendi(100)
            log.Add(String.Join("|", f.Dato_H_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            f.Dato_H_Edit1.SelectedIndex = 0
            Attendi(100)
            log.Add(String.Join("|", f.Dato_L_Edit1.Items.Cast(Of MTGCComboBoxItem)().Select(Function(x) x.Col1 & "/" & x.Col2 & "/" & x.Col3)))
            Foto("w2")
            Clic(f.Button_salva_web)
            log.Add(String.Join(":", New SediTableAdapter().GetData()(0).ItemArray))
            log.Add(f.Messaggio.Text)
            Foto("w3")
        Finally
            log.AddRange(Messaggi)
            File.WriteAllLines("/tmp/mj/msg.txt", log)
            For Each x In Application.OpenForms.OfType(Of Form_Mappe)().ToList() : x.Dispose() : Next
            f.Dispose()
        End Try
    End Sub

End Class
