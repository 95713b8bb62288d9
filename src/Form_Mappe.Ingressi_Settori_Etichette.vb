' Handles clicks on the alarm map's input and sector status controls. Each click either sends a
' command through Esegui_Azione_Secca or, when edit mode is on, asks for a description and saves
' it to the Sicurezza_Ingressi or Sicurezza_Settori table. The shared field
' modifica_etichette_sicurezza picks the path; Prepara_modifica_etichette sets it and recolors
' every control so the mode is visible. The index is read from the focused control's name after
' the type prefix, and a control's BackColor serves as its current state. Sectors 1–4 sit in
' GroupBox_area_1 and higher ones in GroupBox_area_2.
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The nome argument is replaced by Me.ActiveControl, so the control with focus is the one
    ''' acted on, whatever the caller passed.
    ''' </summary>
    Public Sub Indirizza_azioni(nome As Control, ByRef tipo As String)
        On Error GoTo errore
        nome = Me.ActiveControl
        ' The index is the text after the prefix. For "Stato_ingresso12" the prefix is 14
        ' characters long, so Mid takes 2 characters from position 15, giving "12" and then 12. A
        ' suffix that is not a number gives 0.
        Dim indice As Integer = Val(Mid(nome.Name, Len(tipo) + 1, Len(nome.Name) - Len(tipo)))
        Select Case tipo
            Case "Stato_ingresso"
                ' Orange or yellow counts as the disabled state: a click re-enables the input,
                ' shown in gray with a black label. Any other color disables the input and marks
                ' it orange with a grayed label.
                If Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackColor = Color.Orange Or Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackColor = Color.Yellow Then
                    'allarme attivato
                    Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackColor = Color.Gray
                    Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackgroundImage = Nothing
                    Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(indice, "")).ForeColor = Color.Black
                    Esegui_Azione_Secca("ABILITA ING.", Format(indice, ""), "")
                Else
                    'allarme disattivato
                    Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackColor = Color.Orange
                    ' The icon path is built from the current working directory. If the file can't
                    ' be loaded, the handler jumps to errore after the color is already orange, so
                    ' the disable command is not sent.
                    Panel_Allarmi.Controls("Stato_ingresso" & Format(indice, "")).BackgroundImage = Bitmap.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/Delete.png")
                    Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(indice, "")).ForeColor = Color.Gray
                    Esegui_Azione_Secca("DISABILITA ING.", Format(indice, ""), "")
                End If


            Case "Stato_insS"
                ' Indices below 5 are looked up in area 1 and the rest in area 2. The same split
                ' is used in Compila_etichette, Settori_totale and Prepara_modifica_etichette.
                If indice < 5 Then
                    ' OrangeRed or Red means the sector is armed, so a click disarms it and shows
                    ' LightGreen. Any other color arms it and shows OrangeRed.
                    If GroupBox_area_1.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.OrangeRed Or GroupBox_area_1.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.Red Then
                        GroupBox_area_1.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.LightGreen
                        Esegui_Azione_Secca("DISINSER. SETTORE", Format(indice, ""), "")
                    Else
                        GroupBox_area_1.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.OrangeRed
                        Esegui_Azione_Secca("INSER. SETTORE", Format(indice, ""), "")
                    End If
                Else
                    If GroupBox_area_2.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.OrangeRed Or GroupBox_area_2.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.Red Then
                        GroupBox_area_2.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.LightGreen
                        Esegui_Azione_Secca("DISINSER. SETTORE", Format(indice, ""), "")
                    Else
                        GroupBox_area_2.Controls("Stato_insS" & Format(indice, "")).BackColor = Color.OrangeRed
                        Esegui_Azione_Secca("INSER. SETTORE", Format(indice, ""), "")
                    End If
                End If

        End Select
fine:
        Return
' Every failure in the method ends here: the error text is shown in a message box and the method
' returns through fine.
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub

    ''' <summary>
    ''' Creates or updates the description row for one input or sector, keyed by index, peripheral
    ''' number and selected node. It saves the row to the database and copies the text onto the
    ''' matching label.
    ''' </summary>
    Public Sub Compila_etichette(nome As Control, ByRef tipo As String)
        On Error GoTo errore

        nome = Me.ActiveControl
        Dim indice As Integer = Val(Mid(nome.Name, Len(tipo) + 1, Len(nome.Name) - Len(tipo)))
        Dim valore As Object
        Dim riga As DataRow
        Dim riga_ing As DatiDataSet.Sicurezza_IngressiRow
        Dim riga_set As DatiDataSet.Sicurezza_SettoriRow

        Dim p As Integer
        Dim var_servizio As String = ""

        p = 0
        Select Case tipo
            Case "Stato_ingresso"
                ' The scalar query returns the ID of an existing row. When it returns Nothing, p
                ' stays 0, which means no row exists yet and a new one is added.
                If Not IsNothing(Sicurezza_IngressiTableAdapter.Esiste_Valore_Id_ingressoScalarQuery(indice, Format(Periferiche_row.Item("Numero"), ""), Format(Nodo_selezionato, ""))) Then
                    p = Sicurezza_IngressiTableAdapter.Esiste_Valore_Id_ingressoScalarQuery(indice, Format(Periferiche_row.Item("Numero"), ""), Format(Nodo_selezionato, ""))
                End If

                If p = 0 Then
                    valore = ""
                    ' InputBox returns "" when cancelled or left blank. In that case the default
                    ' name "Ingresso-n" is stored instead.
                    valore = InputBox("Inserisci !!! Descizione Ing - " & Format(indice, ""))
                    riga = DatiDataSet.Sicurezza_Ingressi.NewRow()
                    riga.Item("Ingresso") = indice
                    If valore = "" Then
                        riga.Item("Descrizione") = "Ingresso-" & Format(indice, "")
                    Else
                        ' The typed description is cut to at most 16 characters.
                        riga.Item("Descrizione") = Mid(valore, 1, 16)
                    End If
                    var_servizio = riga.Item("Descrizione")
                    riga.Item("Periferica") = Periferiche_row.Item("Numero")
                    riga.Item("Nodo") = Nodo_selezionato
                    DatiDataSet.Sicurezza_Ingressi.Rows.Add(riga)
                Else
                    ' The row is found by the ID from the query, so it has to be present in the
                    ' loaded Sicurezza_Ingressi table. If it isn't, riga_ing is Nothing, and the
                    ' next assignment fails and ends in errore.
                    riga_ing = DatiDataSet.Sicurezza_Ingressi.FindByID_Ingressi(p)
                    valore = ""
                    valore = InputBox("Modifica !!! Descizione Ing - " & Format(indice, ""))
                    riga_ing.Item("Ingresso") = indice
                    If valore = "" Then
                        riga_ing.Item("Descrizione") = "Ingresso-" & Format(indice, "")
                    Else
                        riga_ing.Item("Descrizione") = Mid(valore, 1, 16)
                    End If
                    var_servizio = riga_ing.Item("Descrizione")
                    riga_ing.Item("Periferica") = Periferiche_row.Item("Numero")
                    riga_ing.Item("Nodo") = Nodo_selezionato
                End If

                ' Validate and EndEdit commit pending edits before Update writes the table. Fill
                ' then reloads it so the DataSet matches the database.
                Me.Validate()
                Me.Ingressi_ALL_BindingSource.EndEdit()
                Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
                Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)

                ' The label shows the description just saved, including the default name when
                ' nothing was typed.
                Panel_Allarmi.Controls("Etichetta_Ingresso" & Format(indice, "")).Text = var_servizio

            Case "Stato_insS"
                ' Sectors follow the same lookup, prompt, 16-character limit and save as inputs,
                ' with "Settore-n" as the default name.
                If Not IsNothing(Sicurezza_SettoriTableAdapter.Esiste_Valore_IdScalarQuery(indice, Format(Periferiche_row.Item("Numero"), ""), Format(Nodo_selezionato, ""))) Then
                    p = Sicurezza_SettoriTableAdapter.Esiste_Valore_IdScalarQuery(indice, Format(Periferiche_row.Item("Numero"), ""), Format(Nodo_selezionato, ""))
                End If

                If p = 0 Then
                    valore = ""
                    valore = InputBox("Inserisci !!! Descizione Set - " & Format(indice, ""))

                    riga = DatiDataSet.Sicurezza_Settori.NewRow()
                    riga.Item("Settore") = indice
                    If valore = "" Then
                        riga.Item("Descrizione") = "Settore-" & Format(indice, "")
                    Else
                        riga.Item("Descrizione") = Mid(valore, 1, 16)
                    End If
                    var_servizio = riga.Item("Descrizione")
                    riga.Item("Periferica") = Periferiche_row.Item("Numero")
                    riga.Item("Nodo") = Nodo_selezionato
                    DatiDataSet.Sicurezza_Settori.Rows.Add(riga)
                Else
                    riga_set = DatiDataSet.Sicurezza_Settori.FindByID_Settori(p)
                    valore = ""
                    valore = InputBox("Modifica !!! Descizione Set - " & Format(indice, ""))
                    riga_set.Item("Settore") = indice
                    If valore = "" Then
                        riga_set.Item("Descrizione") = "Settore-" & Format(indice, "")
                    Else
                        riga_set.Item("Descrizione") = Mid(valore, 1, 16)
                    End If
                    var_servizio = riga_set.Item("Descrizione")
                    riga_set.Item("Periferica") = Periferiche_row.Item("Numero")
                    riga_set.Item("Nodo") = Nodo_selezionato
                End If

                Me.Validate()
                Me.Ingressi_ALL_BindingSource.EndEdit()
                Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
                Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
                ' The label is updated in the same group box that holds the sector's status
                ' control.
                If indice < 5 Then
                    GroupBox_area_1.Controls("Etichetta_S" & Format(indice, "")).Text = var_servizio
                Else
                    GroupBox_area_2.Controls("Etichetta_S" & Format(indice, "")).Text = var_servizio
                End If

        End Select
fine:
        Return
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Recolors every sector of the current panel type, OrangeRed for "INSER. TOTALE" and
    ''' LightGreen for any other request. It then sends the request once as a single command.
    ''' </summary>
    Private Sub Settori_totale(richiesta As String)
        On Error GoTo errore
        Dim i, numero_settori As Integer

        ' A panel type not listed here jumps to fine, so nothing is recolored and no command is
        ' sent. For example, AKITA08 has 4 sectors, all in area 1, while PREGIO has 8, with 5–8 in
        ' area 2.
        Select Case Centrale_tipo.Text
            Case "ELIOS", "NET8/32"
                numero_settori = 4
            Case "AKITA08"
                numero_settori = 4
            Case "PREGIO", "ETR100", "VILLEGGIO", "NET5"
                numero_settori = 8
            Case Else
                GoTo fine
        End Select

        For i = 1 To numero_settori
            If richiesta = "INSER. TOTALE" Then
                If i < 5 Then
                    GroupBox_area_1.Controls("Stato_insS" & Format(i, "")).BackColor = Color.OrangeRed
                Else
                    GroupBox_area_2.Controls("Stato_insS" & Format(i, "")).BackColor = Color.OrangeRed
                End If
            Else
                If i < 5 Then
                    GroupBox_area_1.Controls("Stato_insS" & Format(i, "")).BackColor = Color.LightGreen
                Else
                    GroupBox_area_2.Controls("Stato_insS" & Format(i, "")).BackColor = Color.LightGreen
                End If
            End If
        Next i

        ' The command goes out once after recoloring, with 255 in place of a single sector number.
        Esegui_Azione_Secca(richiesta, 255, "")
fine:
        Return
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    Private Sub Button_Compila_Etichette_Click(sender As System.Object, e As System.EventArgs) Handles Button_Compila_Etichette.Click
        Prepara_modifica_etichette(True)
    End Sub

    ''' <summary>
    ''' Colors every input and sector control Aquamarine to enter edit mode or Gray to leave it,
    ''' then stores the mode in the shared flag.
    ''' </summary>
    Private Sub Prepara_modifica_etichette(modifica As Boolean)
        On Error GoTo errore
        Dim i, numero_uscite, numero_ingressi As Integer
        Dim colore As Color

        Select Case Centrale_tipo.Text
            Case "ELIOS", "NET8/32"
                numero_ingressi = 16
                numero_uscite = 4
            Case "AKITA08"
                numero_ingressi = 8
                numero_uscite = 4
            Case "PREGIO", "ETR100", "VILLEGGIO", "NET5"
                numero_ingressi = 32
                numero_uscite = 8
            ' For an unknown panel type the method exits before setting the flag, so the previous
            ' mode stays in effect.
            Case Else
                GoTo fine
        End Select

        If modifica Then
            colore = Color.Aquamarine
        Else
            colore = Color.Gray
        End If

        For i = 1 To numero_ingressi
            Panel_Allarmi.Controls("Stato_ingresso" & Format(i, "")).BackColor = colore
        Next i

        ' numero_uscite is used here as the sector count: 4 sectors stay in area 1, and 8 fill
        ' areas 1 and 2.
        For i = 1 To numero_uscite
            If i < 5 Then
                GroupBox_area_1.Controls("Stato_insS" & Format(i, "")).BackColor = colore
            Else
                GroupBox_area_2.Controls("Stato_insS" & Format(i, "")).BackColor = colore
            End If
        Next i

        ' The flag is set only after all recoloring succeeds. An error before this point leaves
        ' the mode unchanged.
        modifica_etichette_sicurezza = modifica

fine:
        Return
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    Private Sub Ins_Tot_Click(sender As System.Object, e As System.EventArgs) Handles Ins_Tot.Click
        Settori_totale("INSER. TOTALE")
    End Sub

    Private Sub Dis_Tot_Click(sender As System.Object, e As System.EventArgs) Handles Dis_Tot.Click
        Settori_totale("DISINSER. TOTALE")
    End Sub

    ''' <summary>
    ''' Sends a sector click to the label editor while edit mode is on, and to the arm/disarm action
    ''' otherwise.
    ''' </summary>
    Private Sub Stato_insS_ClicK()
        Dim nome As Control

        nome = Me.ActiveControl

        If modifica_etichette_sicurezza Then
            Compila_etichette(nome, "Stato_insS")
        Else
            Indirizza_azioni(nome, "Stato_insS")
        End If
    End Sub

    ''' <summary>
    ''' Sends an input click to the label editor while edit mode is on, and to the enable/disable
    ''' action otherwise.
    ''' </summary>
    Private Sub Stato_ingresso_Click()
        Dim nome As Control

        nome = Me.ActiveControl

        If modifica_etichette_sicurezza Then
            Compila_etichette(nome, "Stato_ingresso")
        Else
            Indirizza_azioni(nome, "Stato_ingresso")
        End If
    End Sub

End Class
