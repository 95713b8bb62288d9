' Drives a plant map of up to ten site buttons (Master_sede_1 to Master_sede_10), each with a name
' label beneath, plus node pictures named "Pictur_nodo" followed by a number. Carica_sedi fills
' the site slots from the Sedi table. Clicking a site calls Abilita_Sedi with the slot's
' zero-based index, which can turn an unused slot into a site, greys out nodes of other sites, and
' sets Master_sede and Nodo_selezionato. Clicking a node picks it by number, and both paths end in
' Grafica_pan_menu, which draws the command panel and its connector lines next to the clicked
' control. The shared flags Bloccoclik_nodi and PollingStato block clicks while set.
Imports System.IO
Imports System.IO.Ports
Imports System.Data.OleDb


Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    Private Sub Button_Nuovo_Nodo_Click(sender As Object, e As EventArgs) Handles Button_Nuovo_Nodo.Click
        ' Every handler here uses the same pattern: any runtime error shows Err.Description in a
        ' message box and resumes at the exit label, so nothing propagates to the caller.
        On Error GoTo ERR_CmdOk
        ' A node is created only when neither flag is set, and it goes to the currently chosen
        ' site, Master_sede, with the "Utente" argument.
        If Bloccoclik_nodi = False And PollingStato = False Then
            Call Nuovo_Nodo("Utente", Master_sede)
        Else
            Call MessaggioComunicazione("Test Nodi Attivo !!!! ", False, True)
        End If
EXIT_CmdOk:
        Exit Sub
ERR_CmdOk:
        MsgBox(Err.Description)
        Resume EXIT_CmdOk
    End Sub
    Private Sub Button_nuova_sede_Click(sender As Object, e As EventArgs) Handles Button_nuova_sede.Click
        On Error GoTo ERR_BN_Sedi
        ' Both arrays pair slot i's button with slot i's label, so index 0 to 9 addresses one site
        ' position on the map.
        Dim NumeroSedi(9) As Button
        Dim Label_sede(9) As Label
        Dim i As Integer

        Label_sede(0) = Label_master_1
        Label_sede(1) = Label_master_2
        Label_sede(2) = Label_master_3
        Label_sede(3) = Label_master_4
        Label_sede(4) = Label_master_5
        Label_sede(5) = Label_master_6
        Label_sede(6) = Label_master_7
        Label_sede(7) = Label_master_8
        Label_sede(8) = Label_master_9
        Label_sede(9) = Label_master_10


        NumeroSedi(0) = Master_sede_1
        NumeroSedi(1) = Master_sede_2
        NumeroSedi(2) = Master_sede_3
        NumeroSedi(3) = Master_sede_4
        NumeroSedi(4) = Master_sede_5
        NumeroSedi(5) = Master_sede_6
        NumeroSedi(6) = Master_sede_7
        NumeroSedi(7) = Master_sede_8
        NumeroSedi(8) = Master_sede_9
        NumeroSedi(9) = Master_sede_10

        ' Starts at slot 1, so slot 0 is never revealed here. A hidden slot is shown only if the
        ' label before it is not "Non Use". For example, with slots 0 and 1 in use and slot 2
        ' hidden, only slot 2 is revealed, because Exit For stops after the first match.
        For i = 1 To 9
            If NumeroSedi(i).Visible = False And Label_sede(i - 1).Text <> "Non Use" Then
                NumeroSedi(i).Visible = True
                Label_sede(i).Visible = True

                Exit For
            End If
        Next
EXIT_BN_Sedi:
        Exit Sub

ERR_BN_Sedi:
        MsgBox(Err.Description)
        Resume EXIT_BN_Sedi

    End Sub


    Private Sub Carica_sedi()
        On Error GoTo ERR_carica_sedi

        Dim i As Integer
        Dim Tabella As New DataTable
        Dim NumeroSedi(9) As Button
        Dim Label_sede(9) As Label
        Label_sede(0) = Label_master_1
        Label_sede(1) = Label_master_2
        Label_sede(2) = Label_master_3
        Label_sede(3) = Label_master_4
        Label_sede(4) = Label_master_5
        Label_sede(5) = Label_master_6
        Label_sede(6) = Label_master_7
        Label_sede(7) = Label_master_8
        Label_sede(8) = Label_master_9
        Label_sede(9) = Label_master_10

        NumeroSedi(0) = Master_sede_1
        NumeroSedi(1) = Master_sede_2
        NumeroSedi(2) = Master_sede_3
        NumeroSedi(3) = Master_sede_4
        NumeroSedi(4) = Master_sede_5
        NumeroSedi(5) = Master_sede_6
        NumeroSedi(6) = Master_sede_7
        NumeroSedi(7) = Master_sede_8
        NumeroSedi(8) = Master_sede_9
        NumeroSedi(9) = Master_sede_10

        ' Table rows are matched to slots by position: row 0 fills slot 0, row 1 fills slot 1, and
        ' so on.
        Tabella = SediTableAdapter.GetData
        If Tabella.Rows.Count > 0 Then
            For i = 0 To Tabella.Rows.Count - 1
                ' A non-null COM marks the site as in use. It gets the PBXON image and its name
                ' from the Sede column. Images are read from the Resources folder under the
                ' current working directory.
                If Not IsDBNull(Tabella.Rows(i).Item("COM")) Then
                    NumeroSedi(i).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/PBXON.png")
                    Label_sede(i).Text = Tabella.Rows(i).Item("Sede")
                    ' Centres the label under its button and 55 pixels below it. For example, a
                    ' button at X 100 that is 50 wide, with a label 90 wide, gives label X = 100 -
                    ' (90 - 50) / 2 = 80.
                    Label_sede(i).Location = New System.Drawing.Point(CInt(NumeroSedi(i).Location.X - (Label_sede(i).Width - NumeroSedi(i).Width) / 2), NumeroSedi(i).Location.Y + 55)
                    NumeroSedi(i).Visible = True
                    Label_sede(i).Visible = True
                Else
                    ' A null COM hides the slot and sets its label text to "Non Use", the marker
                    ' that Button_nuova_sede_Click and Abilita_Sedi test to spot free slots.
                    NumeroSedi(i).Visible = False
                    Label_sede(i).Visible = False
                    NumeroSedi(i).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/PBXEL.png")
                    Label_sede(i).Text = "Non Use"
                    Label_sede(i).Location = New System.Drawing.Point(CInt(NumeroSedi(i).Location.X - (Label_sede(i).Width - NumeroSedi(i).Width) / 2), NumeroSedi(i).Location.Y + 55)
                End If
            Next
            ' After every successful load the selected site goes back to 1, whatever slot was
            ' selected before.
            Master_sede = 1
        Else
            ' With an empty table, only a message is shown: the controls keep their previous state
            ' and Master_sede is left unchanged.
            Call MessaggioComunicazione("Nessuna Sede in Elenco verificare !!", True, True)
        End If
EXIT_carica_sedi:
        Exit Sub

ERR_carica_sedi:
        MsgBox(Err.Description)
        Resume EXIT_carica_sedi
    End Sub


    ''' <summary>
    ''' Each site button passes its zero-based position, so Master_sede_1 maps to index 0 and
    ''' Master_sede_10 maps to index 9.
    ''' </summary>
    Private Sub Master_sede_1_Click(sender As Object, e As EventArgs) Handles Master_sede_1.Click
        Call Abilita_Sedi(0)
    End Sub
    Private Sub Master_sede_2_Click(sender As Object, e As EventArgs) Handles Master_sede_2.Click
        Call Abilita_Sedi(1)
    End Sub
    Private Sub Master_sede_3_Click(sender As Object, e As EventArgs) Handles Master_sede_3.Click
        Call Abilita_Sedi(2)
    End Sub
    Private Sub Master_sede_4_Click(sender As Object, e As EventArgs) Handles Master_sede_4.Click
        Call Abilita_Sedi(3)
    End Sub
    Private Sub Master_sede_5_Click(sender As Object, e As EventArgs) Handles Master_sede_5.Click
        Call Abilita_Sedi(4)
    End Sub
    Private Sub Master_sede_6_Click(sender As Object, e As EventArgs) Handles Master_sede_6.Click
        Call Abilita_Sedi(5)
    End Sub
    Private Sub Master_sede_7_Click(sender As Object, e As EventArgs) Handles Master_sede_7.Click
        Call Abilita_Sedi(6)
    End Sub
    Private Sub Master_sede_8_Click(sender As Object, e As EventArgs) Handles Master_sede_8.Click
        Call Abilita_Sedi(7)
    End Sub
    Private Sub Master_sede_9_Click(sender As Object, e As EventArgs) Handles Master_sede_9.Click
        Call Abilita_Sedi(8)
    End Sub
    Private Sub Master_sede_10_Click(sender As Object, e As EventArgs) Handles Master_sede_10.Click
        Call Abilita_Sedi(9)
    End Sub


    Private Sub Abilita_Sedi(ByVal Indice_sede As Integer)
        On Error GoTo Err_Abilita

        Dim NumeroSedi(9) As Button
        Dim Label_sede(9) As Label
        Dim i As Integer

        Label_sede(0) = Label_master_1
        Label_sede(1) = Label_master_2
        Label_sede(2) = Label_master_3
        Label_sede(3) = Label_master_4
        Label_sede(4) = Label_master_5
        Label_sede(5) = Label_master_6
        Label_sede(6) = Label_master_7
        Label_sede(7) = Label_master_8
        Label_sede(8) = Label_master_9
        Label_sede(9) = Label_master_10

        NumeroSedi(0) = Master_sede_1
        NumeroSedi(1) = Master_sede_2
        NumeroSedi(2) = Master_sede_3
        NumeroSedi(3) = Master_sede_4
        NumeroSedi(4) = Master_sede_5
        NumeroSedi(5) = Master_sede_6
        NumeroSedi(6) = Master_sede_7
        NumeroSedi(7) = Master_sede_8
        NumeroSedi(8) = Master_sede_9
        NumeroSedi(9) = Master_sede_10


        ' While Bloccoclik_nodi is set, clicking a site does nothing at all.
        If Bloccoclik_nodi = False Then
            If Label_sede(Indice_sede).Text = "Non Use" Then
                ' No is the default button. Answering No reloads the slots and leaves both the
                ' selection and the node states as they were.
                Select Case MsgBox("Vuoi Abilitare una Sede ?", vbYesNo + vbDefaultButton2 + vbQuestion, "Decidi")
                    Case vbNo
                        Call Carica_sedi()
                        Exit Sub

                    Case vbYes
                        Dim valore_sede
                        valore_sede = ""
                        valore_sede = InputBox("Inserisci Indirizzo Nuova Sede !!!!")
                        ' Cancel and an empty entry both return "", and leave the slot as No does.
                        If valore_sede = "" Then
                            Call Carica_sedi()
                            Exit Sub
                        End If
                        ' Writes to the DatiDataSet.Sedi row at the slot's own index. The
                        ' slot-to-row pairing therefore relies on that table keeping the same row
                        ' order that Carica_sedi reads. Setting Com to a non-null value makes the
                        ' slot load as in use from then on.
                        DatiDataSet.Sedi.Rows(Indice_sede).Item("Sede") = valore_sede
                        DatiDataSet.Sedi.Rows(Indice_sede).Item("Com") = "ATTIVA"
                        ' Validate and EndEdit commit any pending bound edits before Update writes
                        ' the table to the database. Fill then reloads it, so the dataset matches
                        ' what was saved.
                        Me.Validate()
                        Sedi_BindingSource.EndEdit()
                        Call SediTableAdapter.Update(Me.DatiDataSet.Sedi)
                        Call SediTableAdapter.Fill(Me.DatiDataSet.Sedi)
                        modifica_database = True

                        'qui per aggiornare la la combo dell schema setup
                        RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
                        ' The SelectedIndexChanged handler stays detached while the combo is
                        ' cleared and refilled, so resetting Text, Items and SelectedIndex does
                        ' not run Scegli_sedi_SelectedIndexChanged. It is attached again once the
                        ' combo is rebuilt.
                        Scegli_sedi.Text = ""
                        Scegli_sedi.Items.Clear()
                        Scegli_sedi.LoadingType = MTGCComboBox.CaricamentoCombo.DatoDiTabella
                        Scegli_sedi.SourceDataString = New String() {"Sede", "Com", "Id_Sede"}
                        ' The combo is refilled from the Sedi_AbilitateGetDataBy query. It shows
                        ' the Sede, Com and Id_Sede columns and uses Sede as the value.
                        Scegli_sedi.SourceDataTable = SediTableAdapter.Sedi_AbilitateGetDataBy
                        Scegli_sedi.ValueMember = "Sede"
                        Scegli_sedi.SelectedIndex = -1
                        AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
                        'fine della gestione della combo schema setup
                        NumeroSedi(Indice_sede).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/PBXON.png")
                        Label_sede(Indice_sede).Text = valore_sede
                        ' The new name's label is placed with the same centring formula that
                        ' Carica_sedi uses.
                        Label_sede(Indice_sede).Location = New System.Drawing.Point(CInt(NumeroSedi(Indice_sede).Location.X - (Label_sede(Indice_sede).Width - NumeroSedi(Indice_sede).Width) / 2), NumeroSedi(Indice_sede).Location.Y + 55)
                End Select
            End If

            ' Reached both for sites that were already in use and for ones just enabled. The
            ' chosen slot gets PBXON and all nine other slots get PBXEL, including hidden ones.
            NumeroSedi(Indice_sede).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/PBXON.png")
            For i = 0 To 9
                If i <> Indice_sede Then
                    NumeroSedi(i).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/PBXEL.png")
                End If
            Next

            ' A node's Sedi column holds a one-based site number and is compared with Indice_sede
            ' + 1. For example, index 2 enables the nodes with Sedi = 3 and greys out and disables
            ' the others. Nodes whose Sedi is null keep whatever state they had.
            If tabella_nodi.Rows.Count > 0 Then
                For i = 0 To tabella_nodi.Rows.Count - 1
                    If Not IsDBNull(tabella_nodi.Rows(i).Item("Sedi")) Then
                        If tabella_nodi.Rows(i).Item("Sedi") = Indice_sede + 1 Then
                            Controls("Pictur_nodo" & Format(tabella_nodi.Rows(i).Item("Numero"), "")).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/NODOON.png")
                            Controls("Pictur_nodo" & Format(tabella_nodi.Rows(i).Item("Numero"), "")).Enabled = True
                        Else
                            Controls("Pictur_nodo" & Format(tabella_nodi.Rows(i).Item("Numero"), "")).BackgroundImage = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/Nodo_grigio.jpg")
                            Controls("Pictur_nodo" & Format(tabella_nodi.Rows(i).Item("Numero"), "")).Enabled = False
                        End If
                    End If
                Next
            Else
                Call MessaggioComunicazione("Nessun Nodo presente nel Progetto !!", True, True)
            End If
            ' 250 is the value Grafica_pan_menu treats as a site-level selection rather than a
            ' node, so the node-only buttons get disabled. Master_sede is stored one-based.
            Nodo_selezionato = 250
            Master_sede = Indice_sede + 1
            Call Grafica_pan_menu(NumeroSedi(Indice_sede).Location.X, NumeroSedi(Indice_sede).Location.Y)
        End If
Exit_Abilita:
        Exit Sub
Err_Abilita:
        MsgBox(Err.Description)
        Resume Exit_Abilita

    End Sub

    ''' <summary>
    ''' The clicked node is taken from Me.ActiveControl, not from sender, and its name must be
    ''' "Pictur_nodo" followed by the node number.
    ''' </summary>
    Private Sub Pictur_nodo_Click(sender As Object, e As EventArgs)
        On Error GoTo ERR_Nodo_Click
        Dim s As System.Windows.Forms.Control

        If PollingStato = True Then
            Call MessaggioComunicazione("Test Nodi Attivo !!!! ", False, True)
            GoTo EXIT_Nodo_Click
        End If
        Button_Importa_file.Enabled = True
        Button_Esporta_file.Enabled = True


        If Bloccoclik_nodi = False Then
            s = Me.ActiveControl
            ' When online and the device type in Serial_temp(1) is one of the three Master kinds,
            ' a warning is shown and the serial port is closed. The click is still processed
            ' afterwards.
            If stati_off_line = False And (Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico") Then
                Call MessaggioComunicazione("Apparato non compatibile !!!! ", True, True)
                ProceduraChiudiSeriale()
            End If
            ' The number is the name's suffix after the 11 characters of "Pictur_nodo":
            ' "Pictur_nodo12" yields "12", so Val gives 12. Only a change of node refreshes the
            ' description from "Etichetta_nodo12" and closes the serial port, so clicking the same
            ' node again keeps the port open.
            If Nodo_selezionato <> Val(Mid(s.Name, Len("Pictur_nodo") + 1, Len(s.Name) - Len("Pictur_nodo"))) Then
                Nodo_selezionato = Val(Mid(s.Name, Len("Pictur_nodo") + 1, Len(s.Name) - Len("Pictur_nodo")))
                Nodo_descrizione = Controls("Etichetta_nodo" & Format(Mid(s.Name, Len("Pictur_nodo") + 1, Len(s.Name) - Len("Pictur_nodo")), "")).Text
                ProceduraChiudiSeriale()
            End If
            ' The panel is repositioned on every click, even when the node number did not change.
            Call Grafica_pan_menu(s.Location.X, s.Location.Y)
        End If
EXIT_Nodo_Click:
        Exit Sub

ERR_Nodo_Click:
        MsgBox(Err.Description)
        Resume EXIT_Nodo_Click


    End Sub

    Public Sub Grafica_pan_menu(ByVal x As Integer, ByVal y As Integer)
        On Error GoTo ERR_pannello

        Dim x1, x2, w1, y1, y2, h1 As Integer
        Dim posizione_nodo, temp As String

        ' Pads the node number to three digits. For 7, temp is "0007" and Mid from position 2 for
        ' 3 characters gives "007". For 250, temp is "000250" and Mid from position 4 gives "250".
        temp = "000" & Format(Nodo_selezionato, "")
        Label_nodo.Text = Mid(temp, Len(Format(Nodo_selezionato, "")) + 1, 3)

        Button_com.Visible = False
        seriale_setup.Visible = False
        Nodi_abilitati.Visible = False
        Button_Parametri.Enabled = True

        ' The site-level state (250) disables Aggiorna and Clona, allows the node test, and hides
        ' general read and write. Parametri, enabled just above, is disabled again while polling
        ' is running.
        If Nodo_selezionato = 250 Then
            Button_Aggiorna.Enabled = False
            Button_Elimina.Enabled = True
            Button_Clona.Enabled = False
            If PollingStato = True Then
                Button_Parametri.Enabled = False
            Else
                Button_Parametri.Enabled = True
            End If
            Button_test_nodi.Enabled = True
            Button_Scrivi_generale.Visible = False
            Button_Leggi_generale.Visible = False

        Else
            Button_test_nodi.Enabled = False
            Button_Parametri.Enabled = True
            Button_Aggiorna.Enabled = True
            Button_Elimina.Enabled = True
            Button_Clona.Enabled = True
            Button_Scrivi_generale.Visible = True
            Button_Leggi_generale.Visible = True
        End If

        ' Splits the map into four quadrants. y above 27 and up to 348 counts as Alto, otherwise
        ' Basso. x above 1 and up to 676.5 counts as SX, otherwise DX, so an integer x of 676 is
        ' still SX. For example, x 700 and y 100 give "AltoDX".
        If y > 27 And y <= 348 Then
            posizione_nodo = "Alto"
        Else
            posizione_nodo = "Basso"
        End If

        If x > 1 And x <= 676.5 Then
            posizione_nodo = posizione_nodo & "SX"
        Else
            posizione_nodo = posizione_nodo & "DX"
        End If

        ' Each case places a 5-pixel horizontal bar (LineaOR) and a vertical bar (LineaVER)
        ' leading from the node to Panel_comandi. For AltoSX with a node at (100, 100), LineaOR
        ' starts at (145, 120) and is 100 wide, LineaVER starts at (245, 120) and is 60 high, and
        ' the panel sits at (205, 200). Both Basso cases put the panel above the node, at y - 260.
        Select Case posizione_nodo
            Case "AltoSX"
                x1 = x + 40 + 5
                y1 = y + 20
                w1 = 100
                h1 = 60
                x2 = x + 40 + 5 + w1
                y2 = y + 20
                Panel_comandi.Location = New Point(x + w1 + 5, y1 + h1 + 20)
                LineaOR.Location = New Point(x1, y1)
                LineaOR.Size = New Point(w1, 5)
                LineaVER.Location = New Point(x2, y2)
                LineaVER.Size = New Point(5, h1)

            Case "AltoDX"
                w1 = 100
                h1 = 60
                x1 = x - 5 - w1
                y1 = y + 30
                x2 = x - 5 - w1
                y2 = y + 30
                Panel_comandi.Location = New Point(x - w1 - 64, y1 + h1 + 20)
                LineaOR.Location = New Point(x1, y1)
                LineaOR.Size = New Point(w1, 5)
                LineaVER.Location = New Point(x2, y2)
                LineaVER.Size = New Point(5, h1)

            Case "BassoSX"
                w1 = 150
                h1 = 10
                x1 = x + 60 + 5
                y1 = y + 15
                x2 = x + 60 + 5 + w1
                y2 = y - 40
                Panel_comandi.Location = New Point(x + w1 - 24, y1 + h1 - 285)
                LineaOR.Location = New Point(x1, y1)
                LineaOR.Size = New Point(w1 + 90, 5)
                LineaVER.Location = New Point(x2 + 90, y2)
                LineaVER.Size = New Point(5, h1 + 50)

            Case "BassoDX"
                w1 = 80
                h1 = 10
                x1 = x - 5 - w1
                y1 = y + 15
                x2 = x - 5 - w1
                y2 = y - 40
                Panel_comandi.Location = New Point(x - w1 - 155, y1 + h1 - 285)
                LineaOR.Location = New Point(x1, y1)
                LineaOR.Size = New Point(w1, 5)
                LineaVER.Location = New Point(x2, y2)
                LineaVER.Size = New Point(5, h1 + 50)

        End Select

        ' The panel and lines are shown only after all locations and sizes are set, so they never
        ' appear at the old position.
        Panel_comandi.Visible = True
        LineaOR.Visible = True
        LineaVER.Visible = True

EXIT_pannello:
        Exit Sub

ERR_pannello:
        MsgBox(Err.Description)
        Resume EXIT_pannello
    End Sub

    Private Sub Button_Aggiorna_Click(sender As Object, e As EventArgs) Handles Button_Aggiorna.Click
        On Error GoTo ERR_Aggiorna_nodi
        Dim x, y As Integer

        ' The node control is found by name from Nodo_selezionato, which Grafica_pan_menu only
        ' lets through with Aggiorna enabled for a real node, not for 250.
        x = Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).Location.X
        y = Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).Location.Y
        Picture_Maschera.Location = New Point(x, y)
        Picture_Maschera.Visible = True
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False
        ' DoEvents lets the mask paint over the node, and the panel and lines disappear, before
        ' Form_Mappe is shown.
        System.Windows.Forms.Application.DoEvents()
        Form_Mappe.Show()

EXIT_Aggiorna_nodi:
        ' This label runs both after a normal exit and after an error, since the handler resumes
        ' here. Either way the mask is hidden once Show returns.
        Picture_Maschera.Visible = False
        Exit Sub

ERR_Aggiorna_nodi:
        MsgBox(Err.Description)
        Resume EXIT_Aggiorna_nodi
    End Sub


End Class
