' Windows form part that lets a user edit and save weekly access-time profiles held in the
' Orario_Accessi table of DatiDataSet. The Salva_orari_prof field links the two buttons: the edit
' button sets it to "Modifica", and the save routine writes only in that state, then sets it back
' to "Originale". On a confirmed save, every time text box is copied into the selected table row,
' the changes are sent through Orario_AccessiTableAdapter and the table is reloaded. Both profile
' combo boxes are then refilled and restored to the same position. Whatever the choice, the panel
' is reset to "Load" mode and the form reloads the profile with the selected ID.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Edit-state flag shared by the two buttons: "Modifica" after the edit button passes its
    ''' check, "Originale" after a save run completes; any other value makes Salva_accessi skip the
    ''' write and only reload the panel.
    ''' </summary>
    Dim Salva_orari_prof As String
    ''' <summary>
    ''' Runs only when save is clicked; it asks for confirmation only if Salva_orari_prof is
    ''' "Modifica", and in every case that reaches the end it reloads the profile and leaves edit
    ''' mode.
    ''' </summary>
    Private Sub Salva_accessi()
        ' Any runtime error, such as a failed CDate, a database error or a missing selection,
        ' jumps to Errore, shows the message and exits; the steps after the failing line,
        ' including the reset of Salva_orari_prof, are then skipped.
        On Error GoTo Errore

        Select Case Salva_orari_prof

            Case "Modifica"

                Dim messaggio As String
                Dim stile As Integer

                messaggio = "Vuoi salvare le modifiche?"
                stile = vbYesNo + vbQuestion
                ' Answering No discards nothing explicitly; it shows the message and falls through
                ' to the reload below, which refills the text boxes from the stored profile.
                Select Case MsgBox(messaggio, stile, "Decidi")
                    Case vbNo
                        MessaggioComunicazione("Allulato il salvataggio dei dati !", True, True, 2000)

                    Case vbYes

                        ' The current combo position is kept so both combos can be put back on the
                        ' same entry after they are refilled from the database.
                        Dim Ora_attuale As Integer
                        Ora_attuale = Orario_accessi.SelectedIndex

                        ' SelectedIndex is used directly as a row position, so the combo items
                        ' must follow the row order of DatiDataSet.Orario_Accessi; both are loaded
                        ' from Orario_AccessiTableAdapter.
                        DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Etichetta") = Etichetta_profilo_accessi.Text

                        ' Each of the 28 time fields (seven days times entrata, pausa, rientro and
                        ' uscita) follows the same rule: text of 4 or more characters such as
                        ' "8:30" goes through CDate, while shorter text such as "" or "830" stores
                        ' DBNull. Text of 4 or more characters that is not a valid time makes
                        ' CDate raise an error. Update then never runs, but the columns already
                        ' assigned keep their new values in the dataset.
                        If Len(Lunedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_entrata") = CDate(Lunedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_entrata") = DBNull.Value
                        End If

                        If Len(Lunedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_pausa") = CDate(Lunedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_pausa") = DBNull.Value
                        End If

                        If Len(Lunedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_rientro") = CDate(Lunedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_rientro") = DBNull.Value
                        End If

                        If Len(Lunedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_uscita") = CDate(Lunedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Lunedi_uscita") = DBNull.Value
                        End If

                        ' Tuesday fields, same length rule as Monday.
                        If Len(Martedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_entrata") = CDate(Martedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_entrata") = DBNull.Value
                        End If

                        If Len(Martedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_pausa") = CDate(Martedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_pausa") = DBNull.Value
                        End If

                        If Len(Martedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_rientro") = CDate(Martedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_rientro") = DBNull.Value
                        End If

                        If Len(Martedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_uscita") = CDate(Martedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Martedi_uscita") = DBNull.Value
                        End If

                        If Len(Mercoledi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_entrata") = CDate(Mercoledi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_entrata") = DBNull.Value
                        End If

                        If Len(Mercoledi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_pausa") = CDate(Mercoledi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_pausa") = DBNull.Value
                        End If

                        If Len(Mercoledi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_rientro") = CDate(Mercoledi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_rientro") = DBNull.Value
                        End If

                        If Len(Mercoledi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_uscita") = CDate(Mercoledi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Mercoledi_uscita") = DBNull.Value
                        End If

                        ' Thursday fields; same 4-character threshold, so a day left blank is
                        ' stored as null in all four columns.
                        If Len(Giovedi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_entrata") = CDate(Giovedi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_entrata") = DBNull.Value
                        End If

                        If Len(Giovedi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_pausa") = CDate(Giovedi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_pausa") = DBNull.Value
                        End If

                        If Len(Giovedi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_rientro") = CDate(Giovedi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_rientro") = DBNull.Value
                        End If

                        If Len(Giovedi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_uscita") = CDate(Giovedi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Giovedi_uscita") = DBNull.Value
                        End If

                        If Len(Venerdi_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_entrata") = CDate(Venerdi_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_entrata") = DBNull.Value
                        End If

                        If Len(Venerdi_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_pausa") = CDate(Venerdi_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_pausa") = DBNull.Value
                        End If

                        If Len(Venerdi_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_rientro") = CDate(Venerdi_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_rientro") = DBNull.Value
                        End If

                        If Len(Venerdi_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_uscita") = CDate(Venerdi_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Venerdi_uscita") = DBNull.Value
                        End If

                        If Len(Sabato_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_entrata") = CDate(Sabato_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_entrata") = DBNull.Value
                        End If

                        If Len(Sabato_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_pausa") = CDate(Sabato_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_pausa") = DBNull.Value
                        End If

                        If Len(Sabato_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_rientro") = CDate(Sabato_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_rientro") = DBNull.Value
                        End If

                        If Len(Sabato_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_uscita") = CDate(Sabato_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Sabato_uscita") = DBNull.Value
                        End If

                        ' Sunday is the last day written before the changes are committed.
                        If Len(Domenica_accessi_entrata.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_entrata") = CDate(Domenica_accessi_entrata.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_entrata") = DBNull.Value
                        End If

                        If Len(Domenica_accessi_pausa.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_pausa") = CDate(Domenica_accessi_pausa.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_pausa") = DBNull.Value
                        End If

                        If Len(Domenica_accessi_rientro.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_rientro") = CDate(Domenica_accessi_rientro.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_rientro") = DBNull.Value
                        End If

                        If Len(Domenica_accessi_uscita.Text) >= 4 Then
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_uscita") = CDate(Domenica_accessi_uscita.Text)
                        Else
                            DatiDataSet.Orario_Accessi.Rows(Orario_accessi.SelectedIndex)("Domenica_uscita") = DBNull.Value
                        End If


                        ' Commits any pending edit held by the binding source so the row changes
                        ' are final before the adapter reads them.
                        Orari_Accessi_BindingSource.EndEdit()

                        ' Validate runs the validation of the focused control first, so its value
                        ' is committed before Update sends the table.
                        Me.Validate()
                        Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)

                        ' Reloading replaces the table contents with the database rows, so later
                        ' positional lookups by SelectedIndex see the saved data.
                        Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)

                        ' The handler is detached while Orario_accessi_set is cleared and
                        ' refilled, so the clear and the SelectedIndex assignment do not run
                        ' Orario_accessi_set_SelectedIndexChanged; it is attached again
                        ' afterwards.
                        RemoveHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged

                        Orario_accessi.Text = ""
                        Orario_accessi.Items.Clear()

                        ' The source columns are Etichetta and ID_Orario_Accessi in that order;
                        ' Col2 of a selected item is therefore the profile ID used further down.
                        Orario_accessi.LoadingType = MTGCComboBox.CaricamentoCombo.DeR
                        Orario_accessi.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
                        Orario_accessi.SourceDataTable = Me.Orario_AccessiTableAdapter.GetData()
                        ' Restoring the saved position assumes the refilled list still has at
                        ' least Ora_attuale + 1 items in the same order.
                        Orario_accessi.SelectedIndex = Ora_attuale

                        Orario_accessi_set.Text = ""
                        Orario_accessi_set.Items.Clear()

                        Orario_accessi_set.LoadingType = MTGCComboBox.CaricamentoCombo.DeR
                        Orario_accessi_set.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
                        Orario_accessi_set.SourceDataTable = Me.Orario_AccessiTableAdapter.GetData()
                        Orario_accessi_set.SelectedIndex = Ora_attuale

                        ' Re-attached only after the index is restored, so later user selections
                        ' in Orario_accessi_set are handled again.
                        AddHandler Orario_accessi_set.SelectedIndexChanged, AddressOf Orario_accessi_set_SelectedIndexChanged

                        ' Raised after a successful write; the flag is read elsewhere in the form.
                        modifica_database = True

                        MessaggioComunicazione("Salvataggio dei dati !", False, True, 2000)

                End Select
        End Select

        ' Reached after Yes, after No and when no edit was in progress, so the panel always
        ' returns to "Load" mode.
        Abilitazione(False, "Load", "Orario")

        ' Reloads the form from the selected profile's ID (Col2, ID_Orario_Accessi). If nothing is
        ' selected, SelectedItem is Nothing and the error handler ends the routine here.
        Caricamento_Maschera_Orari(CInt(Orario_accessi.SelectedItem.Col2), "Load")
        ' Back to the non-edit state, so a second click on save without editing skips the write.
        Salva_orari_prof = "Originale"
        Leggi_Profilo_Orario.Enabled = True
' Normal exit point, also the target of Resume after an error has been shown.
Uscita:
        Exit Sub
' Shows the runtime error text to the user, then resumes at Uscita so the routine ends without
' re-raising.
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub


    ''' <summary>
    ''' Puts the panel into edit mode for the selected profile, except for the entry at position 4
    ''' (the fifth in the combo), which is refused with a message.
    ''' </summary>
    Private Sub Tasto_modifica_accessi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_modifica_accessi.Click
        On Error GoTo Errore

        ' The check uses the combo position, not the profile ID, so it depends on the list order
        ' staying the same.
        If Orario_accessi.SelectedIndex = 4 Then
            MessaggioComunicazione(" Profilo Non Modificabile !!! ", False, True, 2000)
            Exit Sub
        End If

        'Abilita tasti sul pannello modifica
        Abilitazione(False, "Modifica", "Orario")
        ' Set only after the panel is switched, so Salva_accessi will ask for confirmation on the
        ' next save click.
        Salva_orari_prof = "Modifica"

Uscita:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Uscita
    End Sub

    ''' <summary>
    ''' Save button handler; all of the save logic lives in Salva_accessi so it can also be reached
    ''' from other paths.
    ''' </summary>
    Private Sub Tasto_salva_accessi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_salva_accessi.Click
        'Esegue la procedura generale di salvataggio gestione modifica database orari
        Salva_accessi()
    End Sub


End Class
