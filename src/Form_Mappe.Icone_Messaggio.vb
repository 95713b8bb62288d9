' Manages the device icons on the map form: adding new devices in bulk, selecting or dragging
' their icons, saving edited descriptions, and showing timed status banners. Inserisci_icone saves
' each new device row to the database, then builds a button named "Icona<ID>" plus labels
' "Et_Num<ID>" and "Etichetta<ID>", and wires the button to the Nuovo_Mouse* handlers. Those
' handlers read the ID back out of the control name and share state through Periferiche_row and
' Mouse_Attivo: MouseDown starts a drag, MouseMove follows the cursor, and MouseUp ends it when
' Modifica_icona is set. Every method sends errors to a MsgBox and leaves through its Fine label.
Imports System.IO

Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

    Private Sub Nuovo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Uses ActiveControl rather than sender, so the clicked button is expected to have just
        ' taken focus.
        On Error GoTo Err
        Dim co As Control = CType(Me.ActiveControl, Control)
        Dim id_periferiche As Integer
        ' While the icon list is open, clicks on map icons are ignored.
        If Elenco_Icone_open = True Then Exit Sub
        ' In edit mode, a left click only selects and marks the icon. In normal mode, a left click
        ' opens the device menu.
        If Modifica_icona = True Or Immag_Modifica_icona = True Then
            Select Case e.Button
                Case MouseButtons.Left
                    ' The device ID is the text after the "Icona" prefix. For example, "Icona17"
                    ' gives Mid from character 6 with length 2, which is "17", so the ID is 17.
                    id_periferiche = Val(Mid(co.Name, Len("Icona") + 1, Len(co.Name) - Len("Icona")))
                    Periferiche_row = DatiDataSet.Periferiche.FindByID_Periferiche(id_periferiche)
                    If Mousemuove_icona = True Then
                        co.BackColor = Color.DarkSlateBlue
                        ' Mouse_Attivo is what lets Nuovo_MouseMove relocate the control. It is
                        ' set only when drag-moving is enabled.
                        mouseOffset = New Point(-e.X, -e.Y)
                        Mouse_Attivo = True
                    End If
                    If Immag_Modifica_icona = True Then
                        co.BackColor = Color.DarkSeaGreen
                    End If
                Case MouseButtons.Right
            End Select
        Else
            Select Case e.Button
                Case MouseButtons.Left
                    id_periferiche = Val(Mid(co.Name, Len("Icona") + 1, Len(co.Name) - Len("Icona")))
                    Periferiche_row = DatiDataSet.Periferiche.FindByID_Periferiche(id_periferiche)
                    Button_controll_sel = co
                    ' Opens the device's menu at the position stored in its row.
                    Grafica_pan_menu(Periferiche_row.Posizione_X, Periferiche_row.Posizione_Y)
                Case MouseButtons.Right
                    ' A right click outside edit mode resets the screen.
                    Pulisci_schermo("Load")

            End Select
        End If
Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub


    Private Sub Nuovo_MouseUp(ByVal sender As Object, ByVal e As EventArgs)
        On Error GoTo Err
        ' Mouse_Attivo is cleared only when Modifica_icona is set.
        If Modifica_icona = True Then
            Mouse_Attivo = False

        End If

Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Form_Mappe_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        On Error GoTo Err
        If Mouse_Attivo = True Then Exit Sub
Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Inserisci_icone()
        On Error GoTo Err
        Dim Aa_icona As New Button
        Dim Aa_label As New Label
        Dim X As Integer
        Dim Y As Integer
        Dim row As DataRow
        Dim Progressivo_Attuatore As Integer
        Dim indirizzo As Byte
        Dim tipo_f As String
        Dim ID_ATTUATORE As Object
        Dim Indirizzi_impiegati As Integer
        Dim NumPeriferiche As Integer
        Dim i As Integer
        Dim num_periferica As Integer
        Dim id_periferiche_attuale As Integer
        Dim Verifica_seriali As Boolean = False
        Dim X_progress As Integer = 98
        Dim Y_progress As Integer = 60
        Dim X_start_form As Integer
        Dim Y_start_form As Integer = 40
        Dim id_nodo_attivo As Integer

        ' Closes the icon list before adding, so Nuovo_MouseDown is not blocked afterwards.
        Pulisci_schermo("Elenco-chiude")
        'Recupera ID_NODO

        id_nodo_attivo = NodoTableAdapter.RestituisceID_NODO(CByte(Nodo_selezionato))

        ' InputBox returns a string. An empty answer (Cancel) or "0" jumps to Fine without adding
        ' anything.
        ID_ATTUATORE = InputBox("Inserisci numero periferiche ", "Periferiche", "")
        If IsDBNull(ID_ATTUATORE) Or ID_ATTUATORE = "" Or ID_ATTUATORE = "0" Then

            GoTo Fine
        End If

        Barra_icone.Value = 0
        Barra_icone.Visible = True

        ' Both the actuator number and the first address start one past the highest number already
        ' used in the node.
        Progressivo_Attuatore = CInt(PerifericheTableAdapter.PerifericaUltimoNumero(id_nodo_attivo) + 1)

        indirizzo = CType(PerifericheTableAdapter.PerifericaUltimoNumero(id_nodo_attivo) + 1, Byte)
        ' Number of addresses (channels) one device of the type selected in Lista_Periferiche
        ' takes up.
        Indirizzi_impiegati = Modulo.Indirizzi_impiegati(CType(Me.Lista_Periferiche.CurrentRow.Cells("Tipo").Value, String))

        Dim t As Integer = CInt(PerifericheTableAdapter.Periferiche_Presenti_N_Totale(id_nodo_attivo))

        ' The node holds at most 148 addresses. For example, with 140 present, asking for 3
        ' devices of a 3-address type gives 140 + 9 = 149, so it is refused.
        If t + Indirizzi_impiegati * Val(ID_ATTUATORE) > 148 Then

            MessaggioComunicazione("Hai superato il numero Periferiche inseribili nel nodo  !!!", False, True, 2000)
            GoTo Fine


        End If
        ' The grid has 14 icons per row. X steps by 98 from 30, and Y steps by 60 from 40. For
        ' example, t = 30 gives column 2 and row 2, so the first icon goes at (226, 160).
        NumPeriferiche = CInt(t - (t \ 14) * 14)
        X_start_form = 30
        X = X_start_form + (NumPeriferiche * X_progress)
        Y = CInt(((t \ 14) * Y_progress) + Y_start_form)
        For i = 1 To CInt(Val(ID_ATTUATORE))
            For num_periferica = 1 To Indirizzi_impiegati

                ' Wraps to the start of the next grid row once 14 icons fill the current one.
                If NumPeriferiche = 14 Then
                    NumPeriferiche = 0
                    X_start_form = 30
                    X = X_start_form + (NumPeriferiche * X_progress)
                    Y = Y + Y_progress

                End If

                row = DatiDataSet.Periferiche.NewRow
                ' Per-channel subtype. When it returns empty, the device's own type is used.
                tipo_f = Tipo_sotto_periferica(CType(Me.Lista_Periferiche.CurrentRow.Cells("Tipo").Value, String), num_periferica)
                If tipo_f = "" Then

                    tipo_f = CType(Me.Lista_Periferiche.CurrentRow.Cells("Tipo").Value, String)
                End If

                row("Tipo") = tipo_f

                If Indirizzi_impiegati > 1 Then
                    ' Multi-channel devices get one row per channel, described as type & "CH-" &
                    ' channel number.
                    row("Descrizione") = tipo_f & "CH-" & Format(num_periferica)
                Else
                    row("Descrizione") = tipo_f
                End If
                row("Posizione_X") = X
                row("Posizione_y") = Y
                row("Numero") = indirizzo
                row("Seriale") = DBNull.Value
                row("Nuovo_Inserimento") = True
                ' All channels of one device share its actuator number. For example, starting at
                ' 11 with 2 channels per device, the rows are Numero 11,12 (Attuatore 11) and then
                ' 13,14 (Attuatore 13).
                row("Attuatore") = Progressivo_Attuatore

                row("Nodo") = id_nodo_attivo
                row("Classe") = DBNull.Value
                DatiDataSet.Periferiche.Rows.Add(row)
                ' indirizzo is a Byte, so going past 255 raises an overflow that the error handler
                ' reports.
                indirizzo = indirizzo + 1
                Me.Validate()
                Periferiche_BindingSource.EndEdit()
                ' Each row is saved and the table reloaded right away. The largest ID in the
                ' database is then taken as the ID of the row just added.
                PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
                PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)

                id_periferiche_attuale = CInt(PerifericheTableAdapter.Periferiche_Max_ID())

                Periferiche_row = DatiDataSet.Periferiche.FindByID_Periferiche(id_periferiche_attuale)
                Aa_icona = New Button
                With Aa_icona
                    ' The button name carries the database ID, which the mouse handlers parse back
                    ' out.
                    .Name = "Icona" & Format(id_periferiche_attuale)
                    .Size = New System.Drawing.Size(35, 35)
                    .Location = New Point(X, Y)
                    .Visible = True
                    ' The icon image is loaded from the Resources folder under the current
                    ' directory, using the type's image name with "ON.png" appended.
                    .BackgroundImage = System.Drawing.Image.FromFile(Directory.GetCurrentDirectory & "/Resources/" & Immag_Periferiche(Periferiche_row("Tipo")) & "ON.png")
                    .BackgroundImageLayout = ImageLayout.Stretch
                End With

                AddHandler Aa_icona.MouseMove, AddressOf Nuovo_MouseMove
                AddHandler Aa_icona.MouseUp, AddressOf Nuovo_MouseUp
                AddHandler Aa_icona.MouseDown, AddressOf Nuovo_MouseDown
                Me.Controls.Add(Aa_icona)
                Aa_label = New Label
                With Aa_label
                    .Name = "Et_Num" + Format(id_periferiche_attuale)
                    .TextAlign = ContentAlignment.BottomCenter
                    .Text = Format(Periferiche_row("Numero"))
                    .Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Bold)
                    .ForeColor = Color.DarkSlateBlue
                    .BackColor = Color.Transparent

                    .Visible = True
                End With
                Me.Controls.Add(Aa_label)
                ' The number label sits above and to the left of the 35x35 button.
                Me.Controls("Et_Num" + Format(id_periferiche_attuale)).Location = New Point(X - 58, Y - 10)
                Aa_label = New Label

                With Aa_label
                    .Name = "Etichetta" & Format(id_periferiche_attuale)
                    .TextAlign = ContentAlignment.BottomCenter
                    .Text = Periferiche_row("Descrizione")
                    .Font = New System.Drawing.Font("Century Gothic", 7.0!, System.Drawing.FontStyle.Regular)
                    .ForeColor = Color.Black
                    .BackColor = Color.Transparent

                    .Visible = True
                End With
                Me.Controls.Add(Aa_label)

                ' Centres the description label under the button: half its width left of X, plus
                ' 12, and 25 pixels below Y.
                Me.Controls("Etichetta" & Format(id_periferiche_attuale)).Location = New Point(X - Int(Me.Controls("Etichetta" & Format(id_periferiche_attuale)).Width / 2) + 12, Y + 25)
                X = X + X_progress
                NumPeriferiche = NumPeriferiche + 1
                'Inserimento aggiornamento Della barra di progresso
                Call Aggiorna_Barra(Barra_icone, 0, 100, (i - 1) * Indirizzi_impiegati + num_periferica, CInt(Val(ID_ATTUATORE)) * Indirizzi_impiegati)
            Next
            ' The next device's actuator number is the first address after this device's channels.
            Progressivo_Attuatore = indirizzo
        Next
        Verifica_aggi_NODO()
        ' Flags that the database has been modified.
        modifica_database = True

Fine:
        ' Reached on success, on early exit and after errors, so the progress bar never stays
        ' visible.
        Barra_icone.Visible = False
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Salva()
        On Error GoTo Err
        Dim Posizione2 As New BindingSource
        Dim index As Integer
        Dim dt As DataTable


        ' A fresh copy of the table is used only to find each ID's position. That position is then
        ' used as a row index into DatiDataSet.Periferiche, so both tables must list rows in the
        ' same order.
        dt = Me.PerifericheTableAdapter.GetData()
        Posizione2.DataSource = dt

        ' The grid's change handler is detached before its values are copied and it is rebound
        ' below.
        RemoveHandler Lista_Comandi.CellValueChanged, AddressOf Lista_Comandi_CellValueChanged

        ' With an empty grid nothing is saved and the edit state is left as it is.
        If Lista_Comandi.Rows.Count > 0 Then
            Barra_icone.Value = 0
            Barra_icone.Visible = True
            For i As Integer = 0 To Lista_Comandi.Rows.Count - 1

                index = Posizione2.Find("ID_Periferiche", Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value)
                If index > -1 Then
                    Me.DatiDataSet.Periferiche.Rows(index)("Descrizione") = Lista_Comandi.Rows(i).Cells("Descrizione").Value
                    ' The on-map label text is updated only for rows whose Numero is not 0.
                    If Lista_Comandi.Rows(i).Cells("Numero").Value <> 0 Then
                        Me.Controls("Etichetta" & Format(Lista_Comandi.Rows(i).Cells("ID_Periferiche").Value)).Text = Lista_Comandi.Rows(i).Cells("Descrizione").Value
                    End If
                End If
                Call Aggiorna_Barra(Barra_icone, 0, 100, i, Lista_Comandi.Rows.Count)
            Next
            MessaggioComunicazione("Salvataggio Dati !", False, True, 2000)

            Me.Validate()
            Periferiche_BindingSource.EndEdit()

            ' All description changes are written in a single Update after the loop, then the
            ' table is reloaded.
            PerifericheTableAdapter.Update(Me.DatiDataSet.Periferiche)
            PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)

            ' Rebinds the grid to the node's current devices and leaves label-editing mode.
            Posizione.DataSource = PerifericheTableAdapter.Periferiche_Presenti_Nodo_Mappa(ID_NODO)
            Lista_Comandi.DataSource = Posizione
            Lista_Comandi.ReadOnly = True
            Button_salva_etichette.Visible = False
            modifica_etichette = False

        End If

Fine:
        Barra_icone.Visible = False
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Nuovo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error GoTo Err
        Dim prevPos As Point = MousePosition
        Dim co As Control
        Dim X As Integer
        Dim Y As Integer
        co = Me.ActiveControl
        ' Moves only while a drag started in Nuovo_MouseDown is active. Rows numbered 251, 252 or
        ' 0 are never moved.
        If Mouse_Attivo = True Then
            If Periferiche_row.Numero <> 251 And Periferiche_row.Numero <> 252 And Periferiche_row.Numero <> 0 Then
                ' Converts the screen mouse position to form coordinates using the form's
                ' location, with fixed offsets of 4 and 25.
                X = MousePosition.X - Me.Location.X - 4
                Y = MousePosition.Y - Me.Location.Y - 25
                co.Location = New Point(X, Y)
                ' The new position is written into the shared row, so a later Update on the table
                ' persists it.
                Periferiche_row.Posizione_X = X
                Periferiche_row.Posizione_Y = Y
                Dim nome_et As String = "Etichetta" & Mid(co.Name, Len("Icona") + 1, Len(co.Name) - Len("Icona"))
                ' Keeps the description label centred under the icon while it moves.
                Me.Controls(nome_et).Location = New Point(X - Int(Me.Controls(nome_et).Width / 2) + 17, Y + 40)
            End If
        End If

Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    Private Sub Timer_messaggio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_messaggio.Tick
        On Error GoTo Err
        Immag_messaggio.Visible = False
        Messaggio.Visible = False
        ' One-shot timer: the banner is hidden once and the timer stops itself.
        Timer_messaggio.Enabled = False
Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

#Region "Messaggio"
    Public Sub MessaggioComunicazione(ByVal Testo As String, ByVal Errore As Boolean, ByVal timer As Boolean, ByVal timer_value_ms As Integer)
        On Error GoTo Err
        ' Error messages show the error image. All other messages show the message image.
        If Errore = True Then
            Immag_messaggio.Image = My.Resources.Resources._Error
        Else
            Immag_messaggio.Image = My.Resources.Resources.Messaggio
        End If
        Messaggio.Text = Testo
        Immag_messaggio.Visible = True
        Messaggio.Visible = True
        ' When timer is False the banner stays visible until something else hides it. With 2000,
        ' as callers here pass, it hides after about two seconds.
        Timer_messaggio.Enabled = timer
        Timer_messaggio.Interval = timer_value_ms
Fine:
        Exit Sub
Err:
        MsgBox(Err.Description)
        Resume Fine
    End Sub
#End Region

End Class
