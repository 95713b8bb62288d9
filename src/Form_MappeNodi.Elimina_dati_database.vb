' Resets the database behind the node map form to its default state once a configuration has been
' sent, and, for an "Importa" request, also removes the node controls drawn on the form. The
' method works in a fixed order. It runs delete queries on nodes, security inputs, security
' sectors and the scenario list, then overwrites the fixed-size tables in place: ten Sedi rows,
' forty Scenari rows, and, only for "Load", five Orario_Accessi rows. After each group it commits
' pending edits through the binding source and table adapter, then refills the dataset table from
' the database. Progress goes to the ProgressBar passed in and, while the background worker bw is
' running, out through ReportProgress at 20, 40, 60, 70 and 95.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

#Region "METODI"
    ''' <summary>
    ''' Questa Funzione è OBBLIGATORIAMENTE UN SUB
    ''' SE la configurazione inviata va a buon fine
    ''' allora vengono cancellati tutti i dati residenti sul DB
    ''' </summary>
    Private Sub Elimina_dati_database(ByVal Richiesta As String, ByVal Barratipo As ProgressBar)
        ' Any runtime error jumps to err_, shows its message and resumes at uscita. The steps
        ' after the failing one are skipped, while the tables already updated keep their changes.
        ' An index error is also handled this way, for example when a fixed-size table has fewer
        ' rows than a loop below addresses.
        On Error GoTo err_
        Dim tabella_nodi As DataTable
        Dim Lettura_Elemento As Control

        ''**************************************************************************************************
        '' SE sonoqui allora la configurazione è avvenuta con successo 
        '' E POSSO CANCELLARE TUTTI I DATI RESIDENTI SUL DB
        If Richiesta = "Importa" Then
            ' The bar is reset to zero, shown and coloured yellow before the node controls are
            ' removed.
            Barratipo.Value = 0
            Barratipo.Visible = True
            ChangeProgBarColor(Barratipo, ProgressBarColor.Yellow)
            ' The row count of existing nodes is used only to decide how many numbered controls to
            ' look for. Names are built as "Pictur_nodo" plus a 1-based number, so a = 3 looks up
            ' "Pictur_nodo3" and "Etichetta_nodo3".
            tabella_nodi = NodoTableAdapter.Get_Nodi_Esistenti()
            If tabella_nodi.Rows.Count > 0 Then
                Dim conta_impostati As Integer = tabella_nodi.Rows.Count
                For a As Integer = 1 To conta_impostati
                    Lettura_Elemento = Me.Controls("Pictur_nodo" + Format(a, ""))
                    ' A label is removed only when its matching picture was found. A missing
                    ' picture leaves any label with the same number on the form.
                    If Not IsNothing(Lettura_Elemento) Then
                        ' The click handler is detached before the control leaves the Controls
                        ' collection and is disposed.
                        RemoveHandler Lettura_Elemento.Click, AddressOf Pictur_nodo_Click
                        Me.Controls.Remove(Lettura_Elemento)
                        Lettura_Elemento.Dispose()
                        ' The variable is reused for the label. It is fetched before RemoveByKey
                        ' so the control can still be disposed after it leaves the collection.
                        Lettura_Elemento = Me.Controls("Etichetta_nodo" + Format(a, ""))
                        Me.Controls.RemoveByKey("Etichetta_nodo" + Format(a, ""))
                        If Not IsNothing(Lettura_Elemento) Then Lettura_Elemento.Dispose()
                    End If
                    ' Each node moves the bar through the 0 to 30 segment, with a out of the node
                    ' count. The scenario loop later covers the 30 to 100 segment.
                    Aggiorna_Barra(Barratipo, 0, 30, a, tabella_nodi.Rows.Count)
                Next a
            End If
        End If
        ' Progress reaches bw only while the worker is busy. Otherwise only the ProgressBar shows
        ' it.
        If bw.IsBusy Then bw.ReportProgress(20)
        ' Lets the UI process pending messages between the long database steps.
        Application.DoEvents()

        ' Node rows are deleted directly in the database. Update then pushes any in-memory edits,
        ' and Fill reloads the table so the dataset matches the stored data.
        NodoTableAdapter.Elimina_Dati_Nodo()
        ' Validate and EndEdit commit any value still being edited in a bound control, so that the
        ' following Update includes it.
        Me.Validate()
        Me.Nodo_BindingSource.EndEdit()
        Me.NodoTableAdapter.Update(Me.DatiDataSet.Nodo)
        NodoTableAdapter.Fill(Me.DatiDataSet.Nodo)

        ' Periferiche, Azione and Azioni_Sinottico have no delete query in this method. They are
        ' only committed and reloaded.
        Me.Periferiche_BindingSource.EndEdit()
        Me.PerifericheTableAdapter.Update(Me.DatiDataSet.Periferiche)
        PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)

        Me.Azioni_BindingSource.EndEdit()
        Me.AzioneTableAdapter.Update(Me.DatiDataSet.Azione)
        AzioneTableAdapter.Fill(Me.DatiDataSet.Azione)

        Me.Azioni_sinottico_BindingSource.EndEdit()
        Me.Azioni_SinotticoTableAdapter.Update(Me.DatiDataSet.Azioni_Sinottico)
        Azioni_SinotticoTableAdapter.Fill(Me.DatiDataSet.Azioni_Sinottico)
        If bw.IsBusy Then bw.ReportProgress(40)
        Application.DoEvents()

        ' Both security tables are emptied by their delete queries before their own commit and
        ' reload.
        Sicurezza_IngressiTableAdapter.Ingressi_DeleteQuery()
        Sicurezza_SettoriTableAdapter.Settori_DeleteQuery()
        Me.Validate()
        Me.Ing_Sicurezza_BindingSource.EndEdit()
        Me.Sicurezza_IngressiTableAdapter.Update(Me.DatiDataSet.Sicurezza_Ingressi)
        Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)

        Me.Settori_BindingSource.EndEdit()
        Me.Sicurezza_SettoriTableAdapter.Update(Me.DatiDataSet.Sicurezza_Settori)
        Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)

        ' Sedi rows are overwritten rather than deleted, so the table needs at least ten rows. Row
        ' 0 becomes "Sede-1" with Com "ATTIVA". Rows 1 to 9 become "Sede-2" to "Sede-10" with Com
        ' cleared.
        Dim elemento As Integer = 0
        For elemento = 0 To 9
            Me.DatiDataSet.Sedi.Rows(elemento)("Sede") = "Sede-" + Format(elemento + 1, "")
            If elemento = 0 Then
                Me.DatiDataSet.Sedi.Rows(elemento)("Com") = "ATTIVA"
            Else
                Me.DatiDataSet.Sedi.Rows(elemento)("Com") = System.DBNull.Value
            End If
            ' The mail connection fields, credentials and sender address are cleared.
            ' Authenticated access and LAN alarms are switched on, while alarm notifications and
            ' the master relay are switched off. The port is stored as the text "25".
            Me.DatiDataSet.Sedi.Rows(elemento)("IP_Provaider_posta") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("User_posta") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Pw_posta") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Accesso_autenticato") = True
            Me.DatiDataSet.Sedi.Rows(elemento)("Notifiche_allarmi") = False
            Me.DatiDataSet.Sedi.Rows(elemento)("Mittente_nome") = "Web Control"
            Me.DatiDataSet.Sedi.Rows(elemento)("Mittente_indirizzo") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Porta_posta") = "25"
            Me.DatiDataSet.Sedi.Rows(elemento)("Lan_allarmi") = True
            Me.DatiDataSet.Sedi.Rows(elemento)("Rele_master") = False
            Me.DatiDataSet.Sedi.Rows(elemento)("Dato_H_master_AL") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Dato_L_master_AL") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Sic_Abinata_Nodo") = System.DBNull.Value
            Me.DatiDataSet.Sedi.Rows(elemento)("Sic_Abinata_Periferica") = System.DBNull.Value
        Next elemento
        Me.Validate()
        Me.Sedi_BindingSource.EndEdit()
        ' Sedi defaults are saved and reloaded before progress is reported at 60.
        Me.SediTableAdapter.Update(Me.DatiDataSet.Sedi)
        SediTableAdapter.Fill(Me.DatiDataSet.Sedi)
        If bw.IsBusy Then bw.ReportProgress(60)
        Application.DoEvents()

        ' The scenario list is emptied by query, while the forty Scenari rows below are reset in
        ' place.
        Elenco_ScenariTableAdapter.Elimina_Elenco_Scenari()
        Me.Validate()
        Me.Elenco_Senario_BindingSource.EndEdit()
        Me.Elenco_ScenariTableAdapter.Update(Me.DatiDataSet.Elenco_Scenari)
        Elenco_ScenariTableAdapter.Fill(Me.DatiDataSet.Elenco_Scenari)

        ' Each row is renumbered from its index plus one, from 1 to 40, and marked "Non in Uso".
        ' Its flags are set to False, and its description, time and site are cleared.
        For elemento = 0 To 39
            Me.DatiDataSet.Scenari.Rows(elemento)("Numero") = elemento + 1
            Me.DatiDataSet.Scenari.Rows(elemento)("Tipo") = "Non in Uso"
            Me.DatiDataSet.Scenari.Rows(elemento)("Time") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Web") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Descrizione") = System.DBNull.Value
            Me.DatiDataSet.Scenari.Rows(elemento)("Orario") = System.DBNull.Value
            Me.DatiDataSet.Scenari.Rows(elemento)("Password") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Abilita_Badge") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set1") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set2") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set3") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set4") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set5") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set6") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Set7") = False
            Me.DatiDataSet.Scenari.Rows(elemento)("Sede") = System.DBNull.Value
            ' Only an import moves the bar during this loop, with elemento out of 39. The last
            ' row, elemento = 39, reports 39 of 39.
            If Richiesta = "Importa" Then
                Aggiorna_Barra(Barratipo, 30, 100, elemento, 39)
            End If
        Next elemento
        ' Progress at 70 is reported before the Scenari changes are written.
        If bw.IsBusy Then bw.ReportProgress(70)
        Application.DoEvents()
        Me.Validate()
        Me.Scenari_BindingSource.EndEdit()
        Me.ScenariTableAdapter.Update(Me.DatiDataSet.Scenari)
        ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)

        ' Access-time profiles are reset only for a "Load" request, so "Importa" leaves them
        ' unchanged. Row 0 becomes "Profilo 1", open every day from 00:00 to 23:59 with no pause
        ' or return times. The table needs at least five rows.
        If Richiesta = "Load" Then

            Me.DatiDataSet.Orario_Accessi.Rows(0)("Etichetta") = "Profilo 1"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Lunedi_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Lunedi_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Lunedi_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Lunedi_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Martedi_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Martedi_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Martedi_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Martedi_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Mercoledi_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Mercoledi_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Mercoledi_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Mercoledi_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Giovedi_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Giovedi_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Giovedi_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Giovedi_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Venerdi_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Venerdi_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Venerdi_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Venerdi_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Sabato_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Sabato_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Sabato_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Sabato_uscita") = "23:59"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Domenica_entrata") = "00:00"
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Domenica_pausa") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Domenica_rientro") = System.DBNull.Value
            Me.DatiDataSet.Orario_Accessi.Rows(0)("Domenica_uscita") = "23:59"
            ' Rows 1 to 4 become "Profilo 2" to "Profilo 5", with every day's times cleared.
            For elemento = 1 To 4
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Etichetta") = "Profilo " + Format(elemento + 1, "")
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Lunedi_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Lunedi_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Lunedi_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Lunedi_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Martedi_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Martedi_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Martedi_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Martedi_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Mercoledi_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Mercoledi_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Mercoledi_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Mercoledi_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Giovedi_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Giovedi_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Giovedi_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Giovedi_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Venerdi_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Venerdi_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Venerdi_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Venerdi_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Sabato_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Sabato_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Sabato_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Sabato_uscita") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Domenica_entrata") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Domenica_pausa") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Domenica_rientro") = System.DBNull.Value
                Me.DatiDataSet.Orario_Accessi.Rows(elemento)("Domenica_uscita") = System.DBNull.Value
            Next elemento
            ' Reports progress at 95 before the profiles are written.
            If bw.IsBusy Then bw.ReportProgress(95)
            Application.DoEvents()
            Me.Orario_Accessi_BindingSource.EndEdit()
            Me.Validate()
            ' Saves the reset profiles and reloads them as the final database step.
            Me.Orario_AccessiTableAdapter.Update(Me.DatiDataSet.Orario_Accessi)
            Me.Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)
        End If
uscita:
        ' Hides Barra_parameter on both the normal path and the error path.
        Barra_parameter.Visible = False
        Exit Sub
err_:
        ' The error is shown to the user. Resume uscita then clears it and continues at the exit,
        ' so no exception reaches the caller.
        MsgBox(Err.Description)
        Resume uscita

    End Sub

#End Region

End Class
